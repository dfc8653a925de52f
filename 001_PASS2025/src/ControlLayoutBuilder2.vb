Imports PASS_2025.ConstantTable2

''' <summary>
''' Module holding only BuildControls; it keeps no fields of its own, so every piece of state it
''' changes lives in the ByRef arguments and in RA.
''' </summary>
Module ControlLayoutBuilder2
    ''' <summary>
    ''' Fills the panel description for one family of procedures. headermsg, formcount and
    ''' ReportForm are replaced whenever a family matches; an unmatched index leaves all three as
    ''' the caller passed them. index is only read. RA is ByRef, so a reassignment of RA, or a field
    ''' change if PanelState is a value type, reaches the caller.
    ''' </summary>
    Public Sub BuildControls(ByRef index As Integer,
                             ByRef headermsg As String,
                             ByRef formcount As Integer,
                             ByRef ReportForm As String(),
                             ByRef RA As PanelLayoutHelper.PanelState)
        ' text is Nothing until a block first assigns it, and Case Else never touches it. Every
        ' read of text comes after an assignment in the same Case block. Locals are created fresh
        ' on each call, so nothing in text carries over from one call of BuildControls to the
        ' next.
        Dim text As String
        ' wx, blk, csg, sand and hole each hold one part of a joined list. Each part is read from
        ' StringTable just before the join that uses it. The three joins per block take three,
        ' four and four parts, with StringTable.GetString(2801055) between neighbours.
        Dim wx As String
        Dim blk As String
        Dim csg As String
        ' sand is first assigned for the first four-part join. It is still Nothing while the
        ' three-part join runs, but that join does not read it.
        Dim sand As String
        ' hole is assigned once per block, only for the last four-part join. Only the slot
        ' ConstantHashValue(1160) button uses that list.
        Dim hole As String
        ' metrics reaches PanelLayoutHelper.LayoutGridC after five of its fields are set. All
        ' three families take those five values from the same table entries, 258, 170, 146, 248
        ' and 251.
        Dim metrics As PanelLayoutHelper.StyleMetrics
        ' fontIndex is read only by the LayoutGridC calls of the second and third families. Both
        ' map variants 0, 1 and 2 to entries 2672, 4757 and 2674, so a given variant number gets
        ' the same first argument in either family.
        Dim fontIndex As Integer
        ' fromtop_L is the base for three vertical positions after the first Save/Restore bracket
        ' of the lower section. Every family sets it to ConstantHashValue(353), the same entry
        ' passed as the first MoveTo argument right after FillSecondaryButtons.
        Dim fromtop_L As Integer

        ' Only offsets 0, 5, 6, 7, 9, 10 and 11 build a panel; every other offset falls to Case
        ' Else. Below, "first family" means offset 0, "second" 5 to 7 and "third" 9 to 11. The
        ' three blocks run nearly the same fixed sequence. Several RA calls come in pairs or read
        ' state left by earlier calls, so edit shared lines in all three blocks together and keep
        ' their order.
        Select Case index - ConstantHashValue(109)
            ' Offset 0 means index equals ConstantHashValue(109). This family has no inner Select,
            ' so every call in it runs unconditionally. Example: for index equal to
            ' ConstantHashValue(109) + 6, control skips this block and enters Case 5, 6, 7
            ' instead.
            Case 0
                ' All three families set headermsg from the same entry 2769894, so a caller cannot
                ' tell the families apart by the header. Only the contents of ReportForm differ
                ' between them.
                headermsg = StringTable.GetString(2769894)
                ' Every family takes formcount from the same entry, so each handled offset returns
                ' an array of the same size. A caller that loops up to formcount inclusive reaches
                ' the title slot ConstantHashValue(3176) last.
                formcount = ConstantHashValue(3176)
                ' ReDim without Preserve discards the caller's array and makes a new one with
                ' upper bound formcount, that is formcount + 1 slots, all Nothing until assigned.
                ' Every ConstantHashValue used as a slot index below must be at most formcount, or
                ' the assignment raises IndexOutOfRangeException. The title at
                ' ReportForm(ConstantHashValue(3176)) uses the same table entry as formcount, so
                ' it fills the last slot. Slots not assigned in the running block stay Nothing.
                ReDim ReportForm(formcount)
                ' The flag is computed at run time as ConstantHashValue(1) <> 0. The same table
                ' entry also serves below as a slot index, a button type, a builder argument and
                ' the RA.ItemPage decrement, so changing that entry changes all of those at once.
                RA.SetPageVisibility(ConstantHashValue(584), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' The three parts come from entries 2776676, 2776895 and 2776956 in all three
                ' families. The composed text for slot ConstantHashValue(1) is therefore the same
                ' for every handled offset.
                wx = StringTable.GetString(2776676)
                blk = StringTable.GetString(2776895)
                csg = StringTable.GetString(2776956)
                ' StringTable.GetString(2801055) goes between each pair of parts, in the order wx, blk,
                ' csg. The joined string is passed through RA.ComposeText before it is stored in slot
                ' ConstantHashValue(1).
                text = wx & StringTable.GetString(2801055) & blk & StringTable.GetString(2801055) & csg
                ' text is reused for several unrelated strings in each block. Each value has to be
                ' built just before the call that consumes it, because the next group overwrites
                ' it.
                text = RA.ComposeText(text, "")
                ' ConstantHashValue(1) is both the slot and the first argument here.
                ' ConstantHashValue(4754) and (476) are the same in all families. The third
                ' argument is the ComposeText result, not the raw join.
                ReportForm(ConstantHashValue(1)) = RA.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(4754), text, ConstantHashValue(476))
                ' The two positioned labels differ only in their string entry and third argument,
                ' ConstantHashValue(161) here and (68) for slot (166). The second, fourth and
                ' fifth arguments, (155), (0) and (1), are the same for both.
                ReportForm(ConstantHashValue(164)) = RA.BuildLabelPositioned(StringTable.GetString(2799277), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ReportForm(ConstantHashValue(166)) = RA.BuildLabelPositioned(StringTable.GetString(2799238), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' FormatPlain takes only a string entry. Entry 2799325 fills slot
                ' ConstantHashValue(287) in all three families, directly after the positioned
                ' labels where those exist.
                ReportForm(ConstantHashValue(287)) = RA.FormatPlain(StringTable.GetString(2799325))
                ' CType to an enum does not check that the value is a defined member, so a table
                ' entry outside Enums._ButtonType reaches the builder unchanged. The same holds
                ' for the _RangeType and _ToolButton casts.
                ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2799298), StringTable.GetString(2799421), ConstantHashValue(708))
                ' The first three size-built buttons use button types from entries 1, 213 and 7.
                ' Type 213 appears again only on slot ConstantHashValue(1986). Type 7 is shared
                ' with the next two buttons and with most buttons further down.
                ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2799400), StringTable.GetString(2799394), ConstantHashValue(238))
                ' This button and the height-built one at slot (21) share type entry 7 and the
                ' last argument ConstantHashValue(137). BuildButtonWithHeight adds
                ' ConstantHashValue(1697) and (1698) before that last argument.
                ReportForm(ConstantHashValue(236)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2820883), StringTable.GetString(2818582), ConstantHashValue(137))
                ReportForm(ConstantHashValue(21)) = RA.BuildButtonWithHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2818663), StringTable.GetString(2818644), ConstantHashValue(1697), ConstantHashValue(1698), ConstantHashValue(137))
                ' Slots ConstantHashValue(23) and (272) take two FormatPlain results in a row,
                ' from entries 2818635 and 2818625. All families build them the same way.
                ReportForm(ConstantHashValue(23)) = RA.FormatPlain(StringTable.GetString(2818635))
                ReportForm(ConstantHashValue(272)) = RA.FormatPlain(StringTable.GetString(2818625))
                ' These two captions come from StringTable entries 2790958 and 2790921. The same
                ' entries feed the titles at ReportForm(ConstantHashValue(65)) and (1174), the
                ' footers at (41) and (1185), and the buttons at (55) and (59). Editing one entry
                ' changes every one of those captions.
                ReportForm(ConstantHashValue(25)) = RA.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), StringTable.GetString(2790958), StringTable.GetString(2825613), ConstantHashValue(174), ConstantHashValue(1884))
                ' Each of the two range buttons has its own range type, help string and two
                ' trailing values. ConstantHashValue(174), (2324), (1884) and (1885) appear
                ' nowhere else in this sub except in the same two calls of the other families.
                ReportForm(ConstantHashValue(24)) = RA.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), StringTable.GetString(2790921), StringTable.GetString(2824774), ConstantHashValue(2324), ConstantHashValue(1885))
                ReportForm(ConstantHashValue(273)) = RA.FormatPlain(StringTable.GetString(2824891))
                ' wx, blk, csg and sand are reassigned for a four-part list; their earlier values
                ' are no longer read after the first joined string was built.
                wx = StringTable.GetString(2877073)
                blk = StringTable.GetString(2877129)
                csg = StringTable.GetString(2879593)
                sand = StringTable.GetString(2879557)
                ' Four parts joined with the same in-between string. The prefix
                ' StringTable.GetString(2864423) is added at the call and is not stored in text.
                text = wx & StringTable.GetString(2801055) & blk & StringTable.GetString(2801055) & csg & StringTable.GetString(2801055) & sand
                ' ConstantHashValue(264) is the last argument here and on slot (1160). The same
                ' entry is also the slot index of a size-built button inside the first
                ' Save/Restore bracket, so editing it affects both uses. Both four-part buttons
                ' put the same prefix, 2864423, before their list.
                ReportForm(ConstantHashValue(1231)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2879659), StringTable.GetString(2864423) & text, ConstantHashValue(264))
                ' The three range buttons that follow share the type, the second string and the
                ' fourth argument, and differ only in caption and last argument. Caption entries
                ' 2798452 and 2798434 reappear in the second group and on the buttons at
                ' ReportForm(ConstantHashValue(4054)) and (4689).
                ReportForm(ConstantHashValue(8)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2879641), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(641))
                ReportForm(ConstantHashValue(1230)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798452), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(670))
                ReportForm(ConstantHashValue(14)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798434), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(671))
                ' Slot (17) uses range type 644 with ConstantHashValue(645) and ends with (646).
                ' Its counterpart at slot (1157) keeps the type, caption, help and fourth argument
                ' but ends with (651).
                ReportForm(ConstantHashValue(17)) = RA.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), StringTable.GetString(2799066), StringTable.GetString(2788408), ConstantHashValue(645), ConstantHashValue(646))
                ' Range type entry 88 is used only by this range button in the block. The same
                ' entry is also the last argument of both indented BuildFullButtonHeight calls in
                ' the first Save/Restore bracket.
                ReportForm(ConstantHashValue(1170)) = RA.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), StringTable.GetString(2788533), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(672))
                ' Slot (1178) pairs with slot (1159) further down. Both use type 648, strings
                ' 2788596 and 2788568, and fourth argument (649), and end with (650) and (652)
                ' respectively.
                ReportForm(ConstantHashValue(1178)) = RA.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), StringTable.GetString(2788596), StringTable.GetString(2788568), ConstantHashValue(649), ConstantHashValue(650))
                ' blk is not reassigned here and is not part of this list; this list joins wx,
                ' csg, sand and hole.
                wx = StringTable.GetString(2788562)
                csg = StringTable.GetString(2788727)
                sand = StringTable.GetString(2864263)
                hole = StringTable.GetString(2864444)
                text = wx & StringTable.GetString(2801055) & csg & StringTable.GetString(2801055) & sand & StringTable.GetString(2801055) & hole
                ' This button is built like slot ConstantHashValue(1231) except for its caption
                ' entry and the list held in text. Both use button type 1, prefix 2864423 and last
                ' argument ConstantHashValue(264).
                ReportForm(ConstantHashValue(1160)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2864427), StringTable.GetString(2864423) & text, ConstantHashValue(264))
                ' These two calls repeat the arguments of the ones for
                ' ReportForm(ConstantHashValue(1230)) and (14) exactly, so both groups build the
                ' same range buttons under different slot indices.
                ReportForm(ConstantHashValue(1167)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798452), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(670))
                ReportForm(ConstantHashValue(1233)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798434), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(671))
                ' With slots (1167) and (1233), this and the next button mirror the first group's
                ' slots (1230), (14), (17) and (1178). Only the last two of the mirrored pair
                ' change their last argument, to (651) and (652).
                ReportForm(ConstantHashValue(1157)) = RA.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), StringTable.GetString(2799066), StringTable.GetString(2788408), ConstantHashValue(645), ConstantHashValue(651))
                ReportForm(ConstantHashValue(1159)) = RA.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), StringTable.GetString(2788596), StringTable.GetString(2788568), ConstantHashValue(649), ConstantHashValue(652))
                ' Entry 2864398 fills slot (282) in every family, directly before the tool button.
                ReportForm(ConstantHashValue(282)) = RA.FormatPlain(StringTable.GetString(2864398))
                ' BuildToolButtonBasic takes only the tool-button value cast from entry 12. Entry
                ' 12 is also the type of the height-built button at slot ConstantHashValue(48) and
                ' the slot index of a range button below.
                ReportForm(ConstantHashValue(4291)) = RA.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' Here the fourth and fifth arguments are ConstantHashValue(2512) and (1798), and
                ' the second string is 2864502. The later families build slot (9) only in variant
                ' 0, with (1710), a family-specific fifth value and string 2904775. The caption,
                ' (0) and (338) stay the same.
                ReportForm(ConstantHashValue(9)) = RA.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2864506), ConstantHashValue(0), ConstantHashValue(2512), ConstantHashValue(1798), StringTable.GetString(2864502), ConstantHashValue(338))
                ' The five range buttons here use type entries 92, 356 and 252. Slots (12) and
                ' (11) share type 92 and fourth argument (1743). Slots (7) and (15) share type 252
                ' and (1746). Slot (2) alone uses 356 with (1744).
                ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2864517), StringTable.GetString(2864609), ConstantHashValue(1743), ConstantHashValue(3266))
                ' Slot ConstantHashValue(2) is filled only in this family. The second and third
                ' families never assign it, so it stays Nothing after those offsets.
                ReportForm(ConstantHashValue(2)) = RA.BuildRangeButton(CType(ConstantHashValue(356), Enums._RangeType), StringTable.GetString(2864613), StringTable.GetString(2864805), ConstantHashValue(1744), ConstantHashValue(1519))
                ReportForm(ConstantHashValue(7)) = RA.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), StringTable.GetString(2864785), StringTable.GetString(2857072), ConstantHashValue(1746), ConstantHashValue(1520))
                ' Slot ConstantHashValue(15) is also filled only in this family. Its last
                ' argument, ConstantHashValue(3259), is the entry the other families use as the
                ' slot index of their variant range button.
                ReportForm(ConstantHashValue(15)) = RA.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), StringTable.GetString(2879841), StringTable.GetString(2879957), ConstantHashValue(1746), ConstantHashValue(3259))
                ' ConstantHashValue(4290) is read twice in this block: here as the last argument,
                ' and later as the slot of a MakeTitle call. Editing that entry moves the title
                ' slot and changes this argument together.
                ReportForm(ConstantHashValue(11)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2879948), StringTable.GetString(2870341), ConstantHashValue(1743), ConstantHashValue(4290))
                ' In the first family BuildLabelForIndex receives ConstantHashValue(15). The second family
                ' passes ConstantHashValue(4) in variants 0 and 1 and ConstantHashValue(15) in
                ' variant 2, and the third family always passes ConstantHashValue(4).
                ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(15))
                ' The four sized labels fill slots (165), (1515), (2708) and (3183) from entries
                ' 2870457, 2870625, 2870811 and 2871014. No later family uses these four entries.
                ReportForm(ConstantHashValue(165)) = RA.BuildLabelSizedBasic(StringTable.GetString(2870457))
                ReportForm(ConstantHashValue(1515)) = RA.BuildLabelSizedBasic(StringTable.GetString(2870625))
                ReportForm(ConstantHashValue(2708)) = RA.BuildLabelSizedBasic(StringTable.GetString(2870811))
                ReportForm(ConstantHashValue(3183)) = RA.BuildLabelSizedBasic(StringTable.GetString(2871014))
                ' Slot ConstantHashValue(3258) is assigned only here. Neither later family writes
                ' it, so it is Nothing after offsets 5 to 7 and 9 to 11.
                ReportForm(ConstantHashValue(3258)) = RA.BuildLabelPlain(StringTable.GetString(2839382))
                ' The second family makes BeginPage with an extra ConstantHashValue(0) argument at this
                ' point. The first and third families use SetPageVisibility with the same other
                ' values.
                RA.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(339), ConstantHashValue(1) <> 0)
                ' Entry 2800248 is used twice in every family: here for slot (528), and after
                ' FillPrimaryButtons and the ItemPage decrement for slot (1549).
                ReportForm(ConstantHashValue(528)) = RA.FormatPlain(StringTable.GetString(2800248))
                ' Every ComposeText call in this sub passes an empty second argument; only the
                ' first argument varies. Here the result is used only as the suffix of the next
                ' button's help string.
                text = RA.ComposeText(StringTable.GetString(2839457), "")
                ' The help string is the fixed prefix 2862301 followed by the ComposeText result.
                ' BuildFullButtonBasic takes no trailing integer, unlike the Size and Height
                ' builders.
                ReportForm(ConstantHashValue(654)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2862170), StringTable.GetString(2862301) & text)
                ' SavePage opens a bracket that the next RestorePage closes. In every block each
                ' SavePage is matched by exactly one RestorePage, and the controls between them
                ' are built inside that bracket. Keep the pairs balanced when adding or moving
                ' controls.
                RA.SavePage()
                ' This bracket opens with a FormatRaw entry and then holds five size-built buttons
                ' and two indented height-built buttons, in that interleaved order. The other
                ' families repeat it unchanged.
                ReportForm(ConstantHashValue(739)) = RA.FormatRaw(StringTable.GetString(2862389))
                ' Slots (264) and (522) are built with type 7 and last argument (206). Slots (547)
                ' and (474) share type 1 and (218). Slot (194) is the only button in the bracket
                ' that ends with (85).
                ReportForm(ConstantHashValue(264)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2804475), StringTable.GetString(2804469), ConstantHashValue(206))
                ReportForm(ConstantHashValue(547)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2804563), StringTable.GetString(2807399), ConstantHashValue(218))
                ' In this file Indent and Unindent always bracket a single builder call. Keep them
                ' paired around the same call when moving code.
                RA.Indent()
                ' The two indented height-built buttons share help string 2834103 and the integer
                ' arguments ConstantHashValue(199), (3300) and (88). Only their captions, 2807456
                ' and 2866103, differ.
                ReportForm(ConstantHashValue(562)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2807456), StringTable.GetString(2834103), ConstantHashValue(199), ConstantHashValue(3300), ConstantHashValue(88))
                RA.Unindent()
                ReportForm(ConstantHashValue(194)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2834087), StringTable.GetString(2820486), ConstantHashValue(85))
                ReportForm(ConstantHashValue(522)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2820656), StringTable.GetString(2820651), ConstantHashValue(206))
                ReportForm(ConstantHashValue(474)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2862496), StringTable.GetString(2866031), ConstantHashValue(218))
                RA.Indent()
                ReportForm(ConstantHashValue(657)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2866103), StringTable.GetString(2834103), ConstantHashValue(199), ConstantHashValue(3300), ConstantHashValue(88))
                RA.Unindent()
                ' RestorePage comes after the second Unindent, so the Indent and Unindent calls
                ' inside the bracket are balanced when it closes.
                RA.RestorePage()
                ' FormatRaw for slot (332) comes right after the bracket and before the
                ' header-text button. Entry 2866076 is the same in all families.
                ReportForm(ConstantHashValue(332)) = RA.FormatRaw(StringTable.GetString(2866076))
                ' The help text is ButtonLabelTables.BuildHeaderText() passed through RA.ComposeText and
                ' appended to StringTable.GetString(2800314). The button at
                ' ReportForm(ConstantHashValue(1092)) builds its text the same way from
                ' BuildFooterText.
                ReportForm(ConstantHashValue(805)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2800201), StringTable.GetString(2800314) & RA.ComposeText(ButtonLabelTables.BuildHeaderText(), ""), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(173))
                ' This Indent wraps both the ComposeText call and the label build, but only the
                ' label result goes into ReportForm.
                RA.Indent()
                text = RA.ComposeText(StringTable.GetString(2800541), "")
                ' BuildLabelText gets the shared caption 2800558, ConstantHashValue(1) and (156),
                ' the composed text, and (306). Its counterpart at slot (4292), after
                ' FillPrimaryButtons, differs only in its text source and its last argument (265).
                ReportForm(ConstantHashValue(71)) = RA.BuildLabelText(StringTable.GetString(2800558), ConstantHashValue(1), ConstantHashValue(156), text, ConstantHashValue(306))
                RA.Unindent()
                text = RA.ComposeText(StringTable.GetString(2800583), "")
                ' The help string is prefix 2798667 followed by the composed text. The three
                ' integer arguments are (218), (0) and (218), so the first and third come from the
                ' same entry.
                ReportForm(ConstantHashValue(72)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2798691), StringTable.GetString(2798667) & text, ConstantHashValue(218), ConstantHashValue(0), ConstantHashValue(218))
                ' ReportForm is an array, so the slots FillPrimaryButtons writes land in this same
                ' array. A later assignment here to the same index replaces what it wrote.
                ButtonLabelTables.FillPrimaryButtons(ConstantHashValue(1), ReportForm, RA)
                ' MoveTo runs after FillPrimaryButtons, so RA's position for the next controls is
                ' set here rather than taken from wherever that helper stopped.
                ' ConstantHashValue(507) here is also the first argument of the SetPageVisibility
                ' call that opened this section.
                RA.MoveTo(ConstantHashValue(309), ConstantHashValue(507))
                ' RA.ItemPage is decremented, never reset, in this sub. Calling BuildControls again
                ' with the same RA applies the decrement a second time. It runs after
                ' FillPrimaryButtons and MoveTo and before the footer controls.
                RA.ItemPage -= ConstantHashValue(1)
                ' From here the header sequence repeats for the footer text: a FormatPlain from
                ' 2800248, a height-built button from 2800201 and 2800314, an indented label, and
                ' a basic button, then FillSecondaryButtons in place of FillPrimaryButtons.
                ReportForm(ConstantHashValue(1549)) = RA.FormatPlain(StringTable.GetString(2800248))
                ' Caption, prefix and the integer arguments (206), (0) and (173) match slot (805).
                ' Only the text source changes to BuildFooterText.
                ReportForm(ConstantHashValue(1092)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2800201), StringTable.GetString(2800314) & RA.ComposeText(ButtonLabelTables.BuildFooterText(), ""), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(173))
                RA.Indent()
                text = RA.ComposeText(StringTable.GetString(2800394), "")
                ReportForm(ConstantHashValue(4292)) = RA.BuildLabelText(StringTable.GetString(2800558), ConstantHashValue(1), ConstantHashValue(156), text, ConstantHashValue(265))
                RA.Unindent()
                text = RA.ComposeText(StringTable.GetString(2798827), "")
                ' Slot (72) in the header sequence is height-built, but slot (3454) uses
                ' BuildFullButtonBasic. It still puts its own prefix, 2798945, before the composed
                ' text.
                ReportForm(ConstantHashValue(3454)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2798854), StringTable.GetString(2798945) & text)
                ' Like FillPrimaryButtons, it writes into this array. Any slot it shares with an
                ' earlier assignment ends up with its value.
                ButtonLabelTables.FillSecondaryButtons(ConstantHashValue(1), ReportForm, RA)
                ' This MoveTo after FillSecondaryButtons passes ConstantHashValue(353), the same
                ' entry every family later assigns to fromtop_L, together with (149).
                RA.MoveTo(ConstantHashValue(353), ConstantHashValue(149))
                ' Two FormatPlain and basic-button pairs follow, slots (268)/(108) and
                ' (3278)/(530). Both buttons are type 7 and have no trailing integer.
                ReportForm(ConstantHashValue(268)) = RA.FormatPlain(StringTable.GetString(2799036))
                ReportForm(ConstantHashValue(108)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799001), StringTable.GetString(2798984))
                ReportForm(ConstantHashValue(3278)) = RA.FormatPlain(StringTable.GetString(2840223))
                ReportForm(ConstantHashValue(530)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2840299), StringTable.GetString(2840376))
                ' Slot (1520) comes before the two size-built buttons that both end with
                ' ConstantHashValue(116). In this family the MoveTo right after them also starts
                ' with (116).
                ReportForm(ConstantHashValue(1520)) = RA.FormatPlain(StringTable.GetString(2840412))
                ReportForm(ConstantHashValue(1986)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2838542), StringTable.GetString(2838649), ConstantHashValue(116))
                ReportForm(ConstantHashValue(1521)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2838608), StringTable.GetString(2838595), ConstantHashValue(116))
                ' The first family passes ConstantHashValue(116) as the first argument here; the
                ' second and third families pass ConstantHashValue(472).
                RA.MoveTo(ConstantHashValue(116), ConstantHashValue(206))
                ' After FormatPlain for slot (304), five label-text builders follow, each with
                ' ConstantHashValue(1) as its second argument. Three of them, slots (3), (3266)
                ' and (62), also share (207) as their third.
                ReportForm(ConstantHashValue(304)) = RA.FormatPlain(StringTable.GetString(2839412))
                ' BuildLabelTextSimple takes a caption, two table values and a second string. Slot
                ' (299) repeats this pattern with (4755) and strings 2810409 and 2805281.
                ReportForm(ConstantHashValue(3)) = RA.BuildLabelTextSimple(StringTable.GetString(2809902), ConstantHashValue(1), ConstantHashValue(207), StringTable.GetString(2809874))
                ' RA.CurrentHeight is read when this line runs, so the offset argument follows whatever
                ' value earlier calls left in RA. The call for ReportForm(ConstantHashValue(62))
                ' reads it again and can differ if the builders in between change it.
                ReportForm(ConstantHashValue(3266)) = RA.BuildLabelTextOffset(StringTable.GetString(2810350), ConstantHashValue(1), ConstantHashValue(207), RA.CurrentHeight + ConstantHashValue(65))
                ' Slot (16) uses BuildLabelTextBasic with (2210) and sits between the two offset
                ' labels. Any change it or slot (299) makes to RA.CurrentHeight shows up in the
                ' offset for slot (62).
                ReportForm(ConstantHashValue(16)) = RA.BuildLabelTextBasic(StringTable.GetString(2810326), ConstantHashValue(1), ConstantHashValue(2210))
                ReportForm(ConstantHashValue(299)) = RA.BuildLabelTextSimple(StringTable.GetString(2810409), ConstantHashValue(1), ConstantHashValue(4755), StringTable.GetString(2805281))
                ' Example: if RA.CurrentHeight reads h at slot (3266) and h + d at this call, the
                ' offsets passed are h + ConstantHashValue(65) and h + d + ConstantHashValue(65).
                ' The two labels differ only by d, whatever h is.
                ReportForm(ConstantHashValue(62)) = RA.BuildLabelTextOffset(StringTable.GetString(2804370), ConstantHashValue(1), ConstantHashValue(207), RA.CurrentHeight + ConstantHashValue(65))
                ' Slots (678), (98), (4189), (27) and (136) are filled by builders that take no
                ' arguments. Their results can differ only through state they read, so their order
                ' relative to the calls above matters.
                ReportForm(ConstantHashValue(678)) = RA.BuildLabelA()
                ReportForm(ConstantHashValue(98)) = RA.BuildLabelC()
                ReportForm(ConstantHashValue(4189)) = RA.FormatDefault()
                ReportForm(ConstantHashValue(27)) = RA.BuildLabelB()
                ReportForm(ConstantHashValue(136)) = RA.TextHeadingC()
                ' The first three title captions reuse the range-button caption entries. The
                ' footer block below uses the same three entries, so each picker's title and
                ' footer stay matched.
                ReportForm(ConstantHashValue(65)) = RA.MakeTitle(StringTable.GetString(2790958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Titles pass ConstantHashValue(211) as the fourth argument; the matching footers
                ' pass (219). The other arguments, (15), (210) and three (0)s, are the same for
                ' titles and footers.
                ReportForm(ConstantHashValue(1174)) = RA.MakeTitle(StringTable.GetString(2790921), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot (120) takes entry 2841697 here. The second and third families choose its
                ' caption per variant, and footer slot (962) follows the same pattern in each
                ' family.
                ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2841697), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot (4290) is the title with caption 2864280 in every family. The same table
                ' entry is the last argument of the slot (11) range button in this family.
                ReportForm(ConstantHashValue(4290)) = RA.MakeTitle(StringTable.GetString(2864280), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(3176)) = RA.MakeTitle(StringTable.GetString(2791326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(307)) = RA.FormatPlain(StringTable.GetString(2791311))
                ' Slot (48) is a height-built button of type entry 12 with integer arguments
                ' (187), (0) and (141). ConstantHashValue(141) is also the first SetMargins
                ' argument in the margin bracket below.
                ReportForm(ConstantHashValue(48)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(2791418), StringTable.GetString(2809906), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Only these five fields of metrics are set; any other field keeps the default it
                ' had when the local was declared. Only one family block runs per call, so metrics
                ' never carries values from another family.
                metrics.anme = ConstantHashValue(258)
                ' The five metrics values match in all families. The first LayoutGridC argument is
                ' the only input to that call that changes from family to family.
                metrics.Offset3 = ConstantHashValue(170)
                metrics.anmr = ConstantHashValue(146)
                metrics.anms = ConstantHashValue(248)
                metrics.anmt = ConstantHashValue(251)
                ' The first argument is a fixed table entry here. The second and third families
                ' pick it per variant through fontIndex. The call also receives ReportForm, so
                ' what it writes lands in this array.
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4756), metrics, ReportForm, RA, ConstantHashValue(85), ConstantHashValue(1))
                ' MoveTo passes ConstantHashValue(85), the value just given to LayoutGridC as its
                ' fifth argument, together with (218).
                RA.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                ' Slots (300) and (4289) come before the first Save/Restore bracket of this
                ' section. Slot (4289) uses BuildLabelTextBasic with (1) and (3374).
                ReportForm(ConstantHashValue(300)) = RA.FormatPlain(StringTable.GetString(2879616))
                ReportForm(ConstantHashValue(4289)) = RA.BuildLabelTextBasic(StringTable.GetString(2879735), ConstantHashValue(1), ConstantHashValue(3374))
                fromtop_L = ConstantHashValue(353)
                ' Inside this bracket the label and text take fixed positions
                ' ConstantHashValue(103) and ConstantHashValue(261). The block after RestorePage
                ' positions its three controls from fromtop_L instead.
                RA.SavePage()
                ' The label here gets the fixed position ConstantHashValue(103). The matching
                ' label after the bracket, at slot (5), gets fromtop_L + (65) instead.
                ReportForm(ConstantHashValue(119)) = RA.BuildLabelSizedSimple(StringTable.GetString(2776075), ConstantHashValue(103))
                ' BuildHeadingButton takes no arguments. Its counterpart after the bracket is
                ' BuildHeadingButtonIndexed, which receives an explicit position.
                ReportForm(ConstantHashValue(32)) = RA.BuildHeadingButton()
                RA.Indent()
                ' Slot ConstantHashValue(33) is filled here. The same table entry is the base the
                ' second family subtracts from index, so changing it moves both this slot and that
                ' family's variant numbering.
                ReportForm(ConstantHashValue(33)) = RA.BuildLabelTextOffset(StringTable.GetString(2776481), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                RA.Unindent()
                RA.RestorePage()
                ' The label, indexed heading button and text below are placed at fromtop_L plus
                ' ConstantHashValue(65), (120) and (81). Changing fromtop_L moves all three
                ' together and keeps their spacing.
                fromtop_L = ConstantHashValue(353)
                ' Example: with fromtop_L equal to t, the label, the indexed heading button and
                ' the text get t + ConstantHashValue(65), t + (120) and t + (81). Changing t
                ' shifts all three by the same amount.
                ReportForm(ConstantHashValue(5)) = RA.BuildLabelSizedSimple(StringTable.GetString(2798013), fromtop_L + ConstantHashValue(65))
                ReportForm(ConstantHashValue(97)) = RA.BuildHeadingButtonIndexed(fromtop_L + ConstantHashValue(120))
                RA.Indent()
                ' Slot ConstantHashValue(95) uses the entry the third family subtracts from index,
                ' so that entry has both roles. String 2776481 and arguments (0) and (1273) match
                ' slot (33); only the last argument differs.
                ReportForm(ConstantHashValue(95)) = RA.BuildLabelTextOffset(StringTable.GetString(2776481), ConstantHashValue(0), ConstantHashValue(1273), fromtop_L + ConstantHashValue(81))
                RA.Unindent()
                ' The first family passes ConstantHashValue(116) here; the second and third
                ' families pass ConstantHashValue(173).
                RA.MoveTo(ConstantHashValue(116), ConstantHashValue(206))
                ' TextHeadingE takes no arguments and fills slot (64) before the five footers.
                ReportForm(ConstantHashValue(64)) = RA.TextHeadingE()
                ' The footers follow the five titles. Slots (41), (1185) and (962) reuse the first
                ' three title entries, but (3309) and (1162) use entries 2840183 and 2840145,
                ' which no title here uses.
                ReportForm(ConstantHashValue(41)) = RA.MakeFooter(StringTable.GetString(2790958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1185)) = RA.MakeFooter(StringTable.GetString(2790921), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2841697), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(3309)) = RA.MakeFooter(StringTable.GetString(2840183), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1162)) = RA.MakeFooter(StringTable.GetString(2840145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot (121) is the last control before the margin bracket, so it is built before
                ' SetMargins changes anything in RA.
                ReportForm(ConstantHashValue(121)) = RA.FormatPlain(StringTable.GetString(2840130))
                ' SetMargins is called right after SavePage, inside the bracket, so the eight
                ' buttons below are built after it. LayoutColumns comes only after RestorePage,
                ' before the trailing buttons.
                RA.SavePage()
                RA.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
                ' Every button in this bracket is type 7 and built with BuildFullButtonBasic. The
                ' help strings of five of them are range-button caption entries: 2790958, 2790921,
                ' 2798452, 2798434 and 2799066.
                ReportForm(ConstantHashValue(85)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2788710), StringTable.GetString(2788691))
                ReportForm(ConstantHashValue(55)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2788897), StringTable.GetString(2790958))
                ReportForm(ConstantHashValue(59)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2790938), StringTable.GetString(2790921))
                ReportForm(ConstantHashValue(2601)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791040), StringTable.GetString(2791347))
                ReportForm(ConstantHashValue(4054)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791350), StringTable.GetString(2798452))
                ReportForm(ConstantHashValue(4689)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791330), StringTable.GetString(2798434))
                ReportForm(ConstantHashValue(3182)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799086), StringTable.GetString(2799066))
                ReportForm(ConstantHashValue(4539)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799061), StringTable.GetString(2799043))
                RA.RestorePage()
                ' The second family passes the same LayoutColumns arguments. The third passes
                ' ConstantHashValue(737) and ConstantHashValue(89) for the first two.
                RA.LayoutColumns(ConstantHashValue(297), ConstantHashValue(108), ConstantHashValue(309))
                ' Slots (1161), (1163), (1165), (1172) and (1175) are the trailing buttons. The
                ' later families replace the first four with a variant Select and keep (1175)
                ' unchanged.
                ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799164), StringTable.GetString(2799144))
                ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799130), StringTable.GetString(2799127))
                ReportForm(ConstantHashValue(1165)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799222), StringTable.GetString(2799182))
                ReportForm(ConstantHashValue(1172)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2899034), StringTable.GetString(2899016))
                ReportForm(ConstantHashValue(1175)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2899135), StringTable.GetString(2897958))
                Return

            ' Offsets 5, 6 and 7 share one layout. The inner Selects subtract
            ' ConstantHashValue(33) from index and handle only results 0, 1 and 2. Any other
            ' result matches no inner Case, so the variant slots stay Nothing and fontIndex keeps
            ' its initial 0 when it reaches LayoutGridC.
            Case 5, 6, 7
                ' Header entry, formcount entry and ReDim match offset 0, so the returned array
                ' has the same upper bound as in the first family.
                headermsg = StringTable.GetString(2769894)
                formcount = ConstantHashValue(3176)
                ReDim ReportForm(formcount)
                ' This inner Select on index - ConstantHashValue(33) recurs throughout the block.
                ' A new variant needs a Case in every one of them.
                Select Case index - ConstantHashValue(33)
                    ' Example: for index equal to ConstantHashValue(33) + 1, Case 1 runs and
                    ' passes ConstantHashValue(191). That index only reaches this block if index -
                    ' ConstantHashValue(109) is also 5, 6 or 7.
                    Case 0
                        ' Variants 0 and 2 pass the same first argument, ConstantHashValue(316);
                        ' only variant 1 differs.
                        RA.SetPageVisibility(ConstantHashValue(316), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                    Case 1
                        ' ConstantHashValue(191) is also the variant 1 argument in the third
                        ' family. Variant 1 is the only variant whose first argument is the same
                        ' in both families.
                        RA.SetPageVisibility(ConstantHashValue(191), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                    Case 2
                        RA.SetPageVisibility(ConstantHashValue(316), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                End Select
                ' From here to slot (287), this family matches the first except for the string of
                ' the second positioned label.
                wx = StringTable.GetString(2776676)
                blk = StringTable.GetString(2776895)
                csg = StringTable.GetString(2776956)
                text = wx & StringTable.GetString(2801055) & blk & StringTable.GetString(2801055) & csg
                text = RA.ComposeText(text, "")
                ReportForm(ConstantHashValue(1)) = RA.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(4754), text, ConstantHashValue(476))
                ' The positioned label at slot (164) is built exactly as in the first family.
                ReportForm(ConstantHashValue(164)) = RA.BuildLabelPositioned(StringTable.GetString(2799277), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The second family takes StringTable entry 2898328 for this slot, where the first
                ' family takes 2799238. The third family assigns neither
                ' ReportForm(ConstantHashValue(164)) nor (166), so those slots stay Nothing there.
                ReportForm(ConstantHashValue(166)) = RA.BuildLabelPositioned(StringTable.GetString(2898328), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ReportForm(ConstantHashValue(287)) = RA.FormatPlain(StringTable.GetString(2799325))
                ' This inner Select covers only slots (4) and (6). The calls from slot (236) on
                ' are unconditional again.
                Select Case index - ConstantHashValue(33)
                    Case 0
                        ' Between variants only the first string of
                        ' ReportForm(ConstantHashValue(4)) and (6) changes. The second string
                        ' entries and last arguments are shared.
                        ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2906105), StringTable.GetString(2799421), ConstantHashValue(316))
                        ' Slot (6) uses help 2904090 and last argument (137) for every variant.
                        ' Both differ from the first family's 2799394 and (238).
                        ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2904120), StringTable.GetString(2904090), ConstantHashValue(137))
                    Case 1
                        ' Slot (4) keeps the first family's help entry 2799421 but ends with
                        ' ConstantHashValue(316), the entry variants 0 and 2 pass to
                        ' SetPageVisibility. The first family ends it with (708).
                        ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2904070), StringTable.GetString(2799421), ConstantHashValue(316))
                        ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2904176), StringTable.GetString(2904090), ConstantHashValue(137))
                    Case 2
                        ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2904508), StringTable.GetString(2799421), ConstantHashValue(316))
                        ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2904502), StringTable.GetString(2904090), ConstantHashValue(137))
                End Select
                ' Slots (236) through (273) repeat the first family's calls unchanged.
                ReportForm(ConstantHashValue(236)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2820883), StringTable.GetString(2818582), ConstantHashValue(137))
                ReportForm(ConstantHashValue(21)) = RA.BuildButtonWithHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2818663), StringTable.GetString(2818644), ConstantHashValue(1697), ConstantHashValue(1698), ConstantHashValue(137))
                ReportForm(ConstantHashValue(23)) = RA.FormatPlain(StringTable.GetString(2818635))
                ReportForm(ConstantHashValue(272)) = RA.FormatPlain(StringTable.GetString(2818625))
                ReportForm(ConstantHashValue(25)) = RA.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), StringTable.GetString(2790958), StringTable.GetString(2825613), ConstantHashValue(174), ConstantHashValue(1884))
                ReportForm(ConstantHashValue(24)) = RA.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), StringTable.GetString(2790921), StringTable.GetString(2824774), ConstantHashValue(2324), ConstantHashValue(1885))
                ReportForm(ConstantHashValue(273)) = RA.FormatPlain(StringTable.GetString(2824891))
                ' Both joined lists and their buttons, through slot (1159), repeat the first
                ' family exactly, including both groups of range buttons.
                wx = StringTable.GetString(2877073)
                blk = StringTable.GetString(2877129)
                csg = StringTable.GetString(2879593)
                sand = StringTable.GetString(2879557)
                text = wx & StringTable.GetString(2801055) & blk & StringTable.GetString(2801055) & csg & StringTable.GetString(2801055) & sand
                ReportForm(ConstantHashValue(1231)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2879659), StringTable.GetString(2864423) & text, ConstantHashValue(264))
                ReportForm(ConstantHashValue(8)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2879641), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(641))
                ReportForm(ConstantHashValue(1230)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798452), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(670))
                ReportForm(ConstantHashValue(14)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798434), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(671))
                ReportForm(ConstantHashValue(17)) = RA.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), StringTable.GetString(2799066), StringTable.GetString(2788408), ConstantHashValue(645), ConstantHashValue(646))
                ReportForm(ConstantHashValue(1170)) = RA.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), StringTable.GetString(2788533), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(672))
                ReportForm(ConstantHashValue(1178)) = RA.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), StringTable.GetString(2788596), StringTable.GetString(2788568), ConstantHashValue(649), ConstantHashValue(650))
                wx = StringTable.GetString(2788562)
                csg = StringTable.GetString(2788727)
                sand = StringTable.GetString(2864263)
                hole = StringTable.GetString(2864444)
                text = wx & StringTable.GetString(2801055) & csg & StringTable.GetString(2801055) & sand & StringTable.GetString(2801055) & hole
                ReportForm(ConstantHashValue(1160)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2864427), StringTable.GetString(2864423) & text, ConstantHashValue(264))
                ReportForm(ConstantHashValue(1167)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798452), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(670))
                ReportForm(ConstantHashValue(1233)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798434), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(671))
                ReportForm(ConstantHashValue(1157)) = RA.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), StringTable.GetString(2799066), StringTable.GetString(2788408), ConstantHashValue(645), ConstantHashValue(651))
                ReportForm(ConstantHashValue(1159)) = RA.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), StringTable.GetString(2788596), StringTable.GetString(2788568), ConstantHashValue(649), ConstantHashValue(652))
                ReportForm(ConstantHashValue(282)) = RA.FormatPlain(StringTable.GetString(2864398))
                ' The tool button is the last unconditional control before the variant Select that
                ' decides slots (9) through (3183).
                ReportForm(ConstantHashValue(4291)) = RA.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' Variants fill different slot sets. Only variant 0 fills
                ' ReportForm(ConstantHashValue(9)), (165), (1515) and (7); variants 1 and 2 leave
                ' them Nothing. Only variant 2 fills (3183). ReportForm(ConstantHashValue(2708))
                ' uses BuildLabelPlain in variants 0 and 1 but BuildLabelSizedBasic in variant 2.
                Select Case index - ConstantHashValue(33)
                    Case 0
                        ' Among the later families' variants, only variant 0 builds this typed
                        ' height button. Here its fourth and fifth arguments are (1710) and
                        ' (2640).
                        ReportForm(ConstantHashValue(9)) = RA.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2864506), ConstantHashValue(0), ConstantHashValue(1710), ConstantHashValue(2640), StringTable.GetString(2904775), ConstantHashValue(338))
                        ReportForm(ConstantHashValue(165)) = RA.FormatRaw(StringTable.GetString(2904927))
                        ' Variant 0 builds the range buttons at slots (3259) and (12) with type 96
                        ' and fourth arguments (1744) and (1745). Variants 1 and 2 switch both to
                        ' type 203 with (1746) and (1747).
                        ReportForm(ConstantHashValue(3259)) = RA.BuildRangeButton(CType(ConstantHashValue(96), Enums._RangeType), StringTable.GetString(2927853), StringTable.GetString(2927822), ConstantHashValue(1744), ConstantHashValue(3188))
                        ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(96), Enums._RangeType), StringTable.GetString(2927888), StringTable.GetString(2928114), ConstantHashValue(1745), ConstantHashValue(3451))
                        ReportForm(ConstantHashValue(1515)) = RA.FormatRaw(StringTable.GetString(2928111))
                        ' In variant 0, the range button at slot (1518) passes
                        ' ConstantHashValue(1518) as its own last argument, so one entry serves as
                        ' both slot and argument.
                        ReportForm(ConstantHashValue(1518)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2928145), StringTable.GetString(2916902), ConstantHashValue(1743), ConstantHashValue(1518))
                        ' Slot (7) ends with ConstantHashValue(139). That entry is also the slot
                        ' that FormatRaw fills right after this Select.
                        ReportForm(ConstantHashValue(7)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2916887), StringTable.GetString(2870341), ConstantHashValue(1743), ConstantHashValue(139))
                        ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(4))
                        ReportForm(ConstantHashValue(2708)) = RA.BuildLabelPlain(StringTable.GetString(2917162))
                    Case 1
                        ' Variants 1 and 2 fill ReportForm(ConstantHashValue(1518)) through
                        ' FormatWithCount instead of the range button that variant 0 uses.
                        ReportForm(ConstantHashValue(1518)) = RA.FormatWithCount(StringTable.GetString(2917210), ConstantHashValue(1562))
                        ' Variant 1 reuses help entries 2825613 and 2788408, which the first
                        ' family uses on its range buttons at slots (25) and (17).
                        ReportForm(ConstantHashValue(3259)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2917301), StringTable.GetString(2825613), ConstantHashValue(1746), ConstantHashValue(3257))
                        ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2917252), StringTable.GetString(2788408), ConstantHashValue(1747), ConstantHashValue(3282))
                        ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(4))
                        ReportForm(ConstantHashValue(2708)) = RA.BuildLabelPlain(StringTable.GetString(2923806))
                    Case 2
                        ' Every FormatWithCount call in this sub passes ConstantHashValue(1562).
                        ' Only the string entry changes from variant to variant.
                        ReportForm(ConstantHashValue(1518)) = RA.FormatWithCount(StringTable.GetString(2923849), ConstantHashValue(1562))
                        ' Variant 2 ends slot (3259) with ConstantHashValue(155). That entry is
                        ' otherwise the second argument of the positioned labels.
                        ReportForm(ConstantHashValue(3259)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2923845), StringTable.GetString(2825613), ConstantHashValue(1746), ConstantHashValue(155))
                        ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2923905), StringTable.GetString(2788408), ConstantHashValue(1747), ConstantHashValue(3442))
                        ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(15))
                        ReportForm(ConstantHashValue(2708)) = RA.BuildLabelSizedBasic(StringTable.GetString(2923996))
                        ReportForm(ConstantHashValue(3183)) = RA.BuildLabelPlain(StringTable.GetString(2941543))
                End Select
                ' FormatRaw for slot (139) and the range button for slot (11) run after the
                ' Select. Both slots are filled whichever variant ran, and also when none matched.
                ReportForm(ConstantHashValue(139)) = RA.FormatRaw(StringTable.GetString(2941685))
                ' In the second and third families this slot ends with ConstantHashValue(1548);
                ' the first family passes ConstantHashValue(4290).
                ReportForm(ConstantHashValue(11)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2879948), StringTable.GetString(2870341), ConstantHashValue(1743), ConstantHashValue(1548))
                ' Only the second family calls BeginPage here. Its first two arguments and flag match
                ' the SetPageVisibility call in the other families, and the extra
                ' ConstantHashValue(0) sits before the flag.
                RA.BeginPage(ConstantHashValue(507), ConstantHashValue(339), ConstantHashValue(0), ConstantHashValue(1) <> 0)
                ' From slot (528) through slot (1521), this family repeats the first family call
                ' for call.
                ReportForm(ConstantHashValue(528)) = RA.FormatPlain(StringTable.GetString(2800248))
                text = RA.ComposeText(StringTable.GetString(2839457), "")
                ReportForm(ConstantHashValue(654)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2862170), StringTable.GetString(2862301) & text)
                RA.SavePage()
                ReportForm(ConstantHashValue(739)) = RA.FormatRaw(StringTable.GetString(2862389))
                ReportForm(ConstantHashValue(264)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2804475), StringTable.GetString(2804469), ConstantHashValue(206))
                ReportForm(ConstantHashValue(547)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2804563), StringTable.GetString(2807399), ConstantHashValue(218))
                RA.Indent()
                ReportForm(ConstantHashValue(562)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2807456), StringTable.GetString(2834103), ConstantHashValue(199), ConstantHashValue(3300), ConstantHashValue(88))
                RA.Unindent()
                ReportForm(ConstantHashValue(194)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2834087), StringTable.GetString(2820486), ConstantHashValue(85))
                ReportForm(ConstantHashValue(522)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2820656), StringTable.GetString(2820651), ConstantHashValue(206))
                ReportForm(ConstantHashValue(474)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2862496), StringTable.GetString(2866031), ConstantHashValue(218))
                RA.Indent()
                ReportForm(ConstantHashValue(657)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2866103), StringTable.GetString(2834103), ConstantHashValue(199), ConstantHashValue(3300), ConstantHashValue(88))
                RA.Unindent()
                RA.RestorePage()
                ReportForm(ConstantHashValue(332)) = RA.FormatRaw(StringTable.GetString(2866076))
                ReportForm(ConstantHashValue(805)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2800201), StringTable.GetString(2800314) & RA.ComposeText(ButtonLabelTables.BuildHeaderText(), ""), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(173))
                RA.Indent()
                text = RA.ComposeText(StringTable.GetString(2800541), "")
                ReportForm(ConstantHashValue(71)) = RA.BuildLabelText(StringTable.GetString(2800558), ConstantHashValue(1), ConstantHashValue(156), text, ConstantHashValue(306))
                RA.Unindent()
                text = RA.ComposeText(StringTable.GetString(2800583), "")
                ReportForm(ConstantHashValue(72)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2798691), StringTable.GetString(2798667) & text, ConstantHashValue(218), ConstantHashValue(0), ConstantHashValue(218))
                ' FillPrimaryButtons, the MoveTo after it and the ItemPage decrement use the same
                ' arguments as in the first family.
                ButtonLabelTables.FillPrimaryButtons(ConstantHashValue(1), ReportForm, RA)
                RA.MoveTo(ConstantHashValue(309), ConstantHashValue(507))
                RA.ItemPage -= ConstantHashValue(1)
                ReportForm(ConstantHashValue(1549)) = RA.FormatPlain(StringTable.GetString(2800248))
                ReportForm(ConstantHashValue(1092)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2800201), StringTable.GetString(2800314) & RA.ComposeText(ButtonLabelTables.BuildFooterText(), ""), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(173))
                RA.Indent()
                text = RA.ComposeText(StringTable.GetString(2800394), "")
                ReportForm(ConstantHashValue(4292)) = RA.BuildLabelText(StringTable.GetString(2800558), ConstantHashValue(1), ConstantHashValue(156), text, ConstantHashValue(265))
                RA.Unindent()
                text = RA.ComposeText(StringTable.GetString(2798827), "")
                ReportForm(ConstantHashValue(3454)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2798854), StringTable.GetString(2798945) & text)
                ButtonLabelTables.FillSecondaryButtons(ConstantHashValue(1), ReportForm, RA)
                RA.MoveTo(ConstantHashValue(353), ConstantHashValue(149))
                ReportForm(ConstantHashValue(268)) = RA.FormatPlain(StringTable.GetString(2799036))
                ReportForm(ConstantHashValue(108)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799001), StringTable.GetString(2798984))
                ReportForm(ConstantHashValue(3278)) = RA.FormatPlain(StringTable.GetString(2840223))
                ReportForm(ConstantHashValue(530)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2840299), StringTable.GetString(2840376))
                ReportForm(ConstantHashValue(1520)) = RA.FormatPlain(StringTable.GetString(2840412))
                ReportForm(ConstantHashValue(1986)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2838542), StringTable.GetString(2838649), ConstantHashValue(116))
                ReportForm(ConstantHashValue(1521)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2838608), StringTable.GetString(2838595), ConstantHashValue(116))
                RA.MoveTo(ConstantHashValue(472), ConstantHashValue(206))
                ' From slot (304) through the title at slot (1174), the calls match the first
                ' family; only the MoveTo above starts differently.
                ReportForm(ConstantHashValue(304)) = RA.FormatPlain(StringTable.GetString(2839412))
                ReportForm(ConstantHashValue(3)) = RA.BuildLabelTextSimple(StringTable.GetString(2809902), ConstantHashValue(1), ConstantHashValue(207), StringTable.GetString(2809874))
                ReportForm(ConstantHashValue(3266)) = RA.BuildLabelTextOffset(StringTable.GetString(2810350), ConstantHashValue(1), ConstantHashValue(207), RA.CurrentHeight + ConstantHashValue(65))
                ReportForm(ConstantHashValue(16)) = RA.BuildLabelTextBasic(StringTable.GetString(2810326), ConstantHashValue(1), ConstantHashValue(2210))
                ReportForm(ConstantHashValue(299)) = RA.BuildLabelTextSimple(StringTable.GetString(2810409), ConstantHashValue(1), ConstantHashValue(4755), StringTable.GetString(2805281))
                ReportForm(ConstantHashValue(62)) = RA.BuildLabelTextOffset(StringTable.GetString(2804370), ConstantHashValue(1), ConstantHashValue(207), RA.CurrentHeight + ConstantHashValue(65))
                ReportForm(ConstantHashValue(678)) = RA.BuildLabelA()
                ReportForm(ConstantHashValue(98)) = RA.BuildLabelC()
                ReportForm(ConstantHashValue(4189)) = RA.FormatDefault()
                ReportForm(ConstantHashValue(27)) = RA.BuildLabelB()
                ReportForm(ConstantHashValue(136)) = RA.TextHeadingC()
                ReportForm(ConstantHashValue(65)) = RA.MakeTitle(StringTable.GetString(2790958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1174)) = RA.MakeTitle(StringTable.GetString(2790921), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Select Case index - ConstantHashValue(33)
                    Case 0
                        ' The variant title entries 2934033, 2934177 and 2934167 reappear in the
                        ' footer Select for ReportForm(ConstantHashValue(962)). Keep each
                        ' variant's title and footer on the same entry.
                        ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2934033), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 1
                        ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2934177), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 2
                        ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2934167), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                ' Slot (120) is the only title that changes per variant. Slots (4290) and (3176)
                ' keep the first family's entries.
                ReportForm(ConstantHashValue(4290)) = RA.MakeTitle(StringTable.GetString(2864280), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(3176)) = RA.MakeTitle(StringTable.GetString(2791326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(307)) = RA.FormatPlain(StringTable.GetString(2791311))
                ReportForm(ConstantHashValue(48)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(2791418), StringTable.GetString(2809906), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' metrics receives the first family's five values, so LayoutGridC differs from the
                ' first family only in its first argument.
                metrics.anme = ConstantHashValue(258)
                metrics.Offset3 = ConstantHashValue(170)
                metrics.anmr = ConstantHashValue(146)
                metrics.anms = ConstantHashValue(248)
                metrics.anmt = ConstantHashValue(251)
                Select Case index - ConstantHashValue(33)
                    Case 0
                        ' fontIndex supplies the first argument of LayoutGridC per variant, where
                        ' the first family passes ConstantHashValue(4756) directly. If no variant
                        ' matches, it stays 0.
                        fontIndex = ConstantHashValue(2672)
                    Case 1
                        fontIndex = ConstantHashValue(4757)
                    Case 2
                        fontIndex = ConstantHashValue(2674)
                End Select
                ' Example: for variant 1, fontIndex is ConstantHashValue(4757), so this call
                ' matches the first family's except that (4757) replaces (4756). The other five
                ' arguments are the same.
                PanelLayoutHelper.LayoutGridC(fontIndex, metrics, ReportForm, RA, ConstantHashValue(85), ConstantHashValue(1))
                ' From this MoveTo through the second text label at slot (95), the calls match the
                ' first family. The MoveTo before TextHeadingE is where they differ again.
                RA.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                ReportForm(ConstantHashValue(300)) = RA.FormatPlain(StringTable.GetString(2879616))
                ReportForm(ConstantHashValue(4289)) = RA.BuildLabelTextBasic(StringTable.GetString(2879735), ConstantHashValue(1), ConstantHashValue(3374))
                fromtop_L = ConstantHashValue(353)
                RA.SavePage()
                ReportForm(ConstantHashValue(119)) = RA.BuildLabelSizedSimple(StringTable.GetString(2776075), ConstantHashValue(103))
                ReportForm(ConstantHashValue(32)) = RA.BuildHeadingButton()
                RA.Indent()
                ReportForm(ConstantHashValue(33)) = RA.BuildLabelTextOffset(StringTable.GetString(2776481), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                RA.Unindent()
                RA.RestorePage()
                fromtop_L = ConstantHashValue(353)
                ReportForm(ConstantHashValue(5)) = RA.BuildLabelSizedSimple(StringTable.GetString(2798013), fromtop_L + ConstantHashValue(65))
                ReportForm(ConstantHashValue(97)) = RA.BuildHeadingButtonIndexed(fromtop_L + ConstantHashValue(120))
                RA.Indent()
                ReportForm(ConstantHashValue(95)) = RA.BuildLabelTextOffset(StringTable.GetString(2776481), ConstantHashValue(0), ConstantHashValue(1273), fromtop_L + ConstantHashValue(81))
                RA.Unindent()
                RA.MoveTo(ConstantHashValue(173), ConstantHashValue(206))
                ReportForm(ConstantHashValue(64)) = RA.TextHeadingE()
                ReportForm(ConstantHashValue(41)) = RA.MakeFooter(StringTable.GetString(2790958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1185)) = RA.MakeFooter(StringTable.GetString(2790921), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Select Case index - ConstantHashValue(33)
                    Case 0
                        ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2934033), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 1
                        ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2934177), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 2
                        ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2934167), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                ' Slots (3309), (1162) and (121) and the whole margin bracket repeat the first
                ' family unchanged.
                ReportForm(ConstantHashValue(3309)) = RA.MakeFooter(StringTable.GetString(2840183), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1162)) = RA.MakeFooter(StringTable.GetString(2840145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(121)) = RA.FormatPlain(StringTable.GetString(2840130))
                RA.SavePage()
                RA.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
                ReportForm(ConstantHashValue(85)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2788710), StringTable.GetString(2788691))
                ReportForm(ConstantHashValue(55)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2788897), StringTable.GetString(2790958))
                ReportForm(ConstantHashValue(59)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2790938), StringTable.GetString(2790921))
                ReportForm(ConstantHashValue(2601)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791040), StringTable.GetString(2791347))
                ReportForm(ConstantHashValue(4054)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791350), StringTable.GetString(2798452))
                ReportForm(ConstantHashValue(4689)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791330), StringTable.GetString(2798434))
                ReportForm(ConstantHashValue(3182)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799086), StringTable.GetString(2799066))
                ReportForm(ConstantHashValue(4539)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799061), StringTable.GetString(2799043))
                RA.RestorePage()
                ' These LayoutColumns arguments are the same as for offset 0. Only the third
                ' family changes the first two.
                RA.LayoutColumns(ConstantHashValue(297), ConstantHashValue(108), ConstantHashValue(309))
                ' Variant 0 fills four slots, (1161), (1163), (1165) and (1172). Variants 1 and 2
                ' fill only (1161) and (1163) and leave the other two as Nothing.
                ' ReportForm(ConstantHashValue(1175)) is filled after the Select, in every
                ' variant.
                Select Case index - ConstantHashValue(33)
                    Case 0
                        ' Variant 0 keeps the first family's help entry 2799127 on slot (1163) but
                        ' uses new entries for the other strings of slots (1161), (1165) and
                        ' (1172).
                        ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2934651), StringTable.GetString(2932967))
                        ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2933020), StringTable.GetString(2799127))
                        ReportForm(ConstantHashValue(1165)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2933295), StringTable.GetString(2933489))
                        ReportForm(ConstantHashValue(1172)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2933728), StringTable.GetString(2939937))
                    Case 1
                        ' Variant 1 places help 2799182, which the first family uses on slot
                        ' (1165), on slot (1163).
                        ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2939921), StringTable.GetString(2940008))
                        ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2940222), StringTable.GetString(2799182))
                    Case 2
                        ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2940168), StringTable.GetString(2940329))
                        ' Variant 2 places help 2899016, which the first family uses on slot
                        ' (1172), on slot (1163).
                        ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2937747), StringTable.GetString(2899016))
                End Select
                ' Slot (1175) is built identically in all families and variants, from entries
                ' 2899135 and 2897958.
                ReportForm(ConstantHashValue(1175)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2899135), StringTable.GetString(2897958))
                Return

            ' Offsets 9, 10 and 11 follow the second family's sequence but select the variant with
            ' index - ConstantHashValue(95). The differences are: no
            ' ReportForm(ConstantHashValue(164)) or (166); SetPageVisibility where the second
            ' family calls BeginPage; different range-button strings and arguments per variant;
            ' ConstantHashValue(4) to BuildLabelForIndex in every variant; and different LayoutColumns
            ' arguments. This block has no Return. It reaches End Select and End Sub, which ends
            ' the sub the same way.
            Case 9, 10, 11
                ' Header entry, formcount entry and ReDim match the other families, so the array's
                ' upper bound is the same for every handled offset.
                headermsg = StringTable.GetString(2769894)
                formcount = ConstantHashValue(3176)
                ReDim ReportForm(formcount)
                ' Example: for index equal to ConstantHashValue(95) + 2, Case 2 runs and passes
                ' ConstantHashValue(364), provided index - ConstantHashValue(109) is 9, 10 or 11.
                ' No variant here uses the (316) that the second family passes for variants 0 and
                ' 2.
                Select Case index - ConstantHashValue(95)
                    Case 0
                        RA.SetPageVisibility(ConstantHashValue(1105), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                    Case 1
                        RA.SetPageVisibility(ConstantHashValue(191), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                    Case 2
                        RA.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                End Select
                ' The composed cell text for slot ConstantHashValue(1) is built from the same
                ' three entries as in the other families.
                wx = StringTable.GetString(2776676)
                blk = StringTable.GetString(2776895)
                csg = StringTable.GetString(2776956)
                text = wx & StringTable.GetString(2801055) & blk & StringTable.GetString(2801055) & csg
                text = RA.ComposeText(text, "")
                ReportForm(ConstantHashValue(1)) = RA.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(4754), text, ConstantHashValue(476))
                ' Slot (287) follows slot (1) directly, because this family builds no positioned
                ' labels.
                ReportForm(ConstantHashValue(287)) = RA.FormatPlain(StringTable.GetString(2799325))
                Select Case index - ConstantHashValue(95)
                    Case 0
                        ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2906105), StringTable.GetString(2799421), ConstantHashValue(316))
                        ' Only slot (6) takes new captions here: 2962528, 2962643 and 2962818.
                        ' Slot (4) uses the second family's per-variant captions, 2906105, 2904070
                        ' and 2904508.
                        ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2962528), StringTable.GetString(2904090), ConstantHashValue(137))
                    Case 1
                        ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2904070), StringTable.GetString(2799421), ConstantHashValue(316))
                        ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2962643), StringTable.GetString(2904090), ConstantHashValue(137))
                    Case 2
                        ReportForm(ConstantHashValue(4)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2904508), StringTable.GetString(2799421), ConstantHashValue(316))
                        ReportForm(ConstantHashValue(6)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2962818), StringTable.GetString(2904090), ConstantHashValue(137))
                End Select
                ' Slots (236) through (4291) repeat the first family's calls unchanged.
                ReportForm(ConstantHashValue(236)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2820883), StringTable.GetString(2818582), ConstantHashValue(137))
                ReportForm(ConstantHashValue(21)) = RA.BuildButtonWithHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2818663), StringTable.GetString(2818644), ConstantHashValue(1697), ConstantHashValue(1698), ConstantHashValue(137))
                ReportForm(ConstantHashValue(23)) = RA.FormatPlain(StringTable.GetString(2818635))
                ReportForm(ConstantHashValue(272)) = RA.FormatPlain(StringTable.GetString(2818625))
                ReportForm(ConstantHashValue(25)) = RA.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), StringTable.GetString(2790958), StringTable.GetString(2825613), ConstantHashValue(174), ConstantHashValue(1884))
                ReportForm(ConstantHashValue(24)) = RA.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), StringTable.GetString(2790921), StringTable.GetString(2824774), ConstantHashValue(2324), ConstantHashValue(1885))
                ReportForm(ConstantHashValue(273)) = RA.FormatPlain(StringTable.GetString(2824891))
                wx = StringTable.GetString(2877073)
                blk = StringTable.GetString(2877129)
                csg = StringTable.GetString(2879593)
                sand = StringTable.GetString(2879557)
                text = wx & StringTable.GetString(2801055) & blk & StringTable.GetString(2801055) & csg & StringTable.GetString(2801055) & sand
                ReportForm(ConstantHashValue(1231)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2879659), StringTable.GetString(2864423) & text, ConstantHashValue(264))
                ReportForm(ConstantHashValue(8)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2879641), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(641))
                ReportForm(ConstantHashValue(1230)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798452), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(670))
                ReportForm(ConstantHashValue(14)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798434), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(671))
                ReportForm(ConstantHashValue(17)) = RA.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), StringTable.GetString(2799066), StringTable.GetString(2788408), ConstantHashValue(645), ConstantHashValue(646))
                ReportForm(ConstantHashValue(1170)) = RA.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), StringTable.GetString(2788533), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(672))
                ReportForm(ConstantHashValue(1178)) = RA.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), StringTable.GetString(2788596), StringTable.GetString(2788568), ConstantHashValue(649), ConstantHashValue(650))
                wx = StringTable.GetString(2788562)
                csg = StringTable.GetString(2788727)
                sand = StringTable.GetString(2864263)
                hole = StringTable.GetString(2864444)
                text = wx & StringTable.GetString(2801055) & csg & StringTable.GetString(2801055) & sand & StringTable.GetString(2801055) & hole
                ReportForm(ConstantHashValue(1160)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2864427), StringTable.GetString(2864423) & text, ConstantHashValue(264))
                ReportForm(ConstantHashValue(1167)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798452), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(670))
                ReportForm(ConstantHashValue(1233)) = RA.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), StringTable.GetString(2798434), StringTable.GetString(2798442), ConstantHashValue(330), ConstantHashValue(671))
                ReportForm(ConstantHashValue(1157)) = RA.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), StringTable.GetString(2799066), StringTable.GetString(2788408), ConstantHashValue(645), ConstantHashValue(651))
                ReportForm(ConstantHashValue(1159)) = RA.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), StringTable.GetString(2788596), StringTable.GetString(2788568), ConstantHashValue(649), ConstantHashValue(652))
                ReportForm(ConstantHashValue(282)) = RA.FormatPlain(StringTable.GetString(2864398))
                ReportForm(ConstantHashValue(4291)) = RA.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                Select Case index - ConstantHashValue(95)
                    Case 0
                        ' The fifth argument is ConstantHashValue(2649) here, where variant 0 of
                        ' the second family passes ConstantHashValue(2640).
                        ReportForm(ConstantHashValue(9)) = RA.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2864506), ConstantHashValue(0), ConstantHashValue(1710), ConstantHashValue(2649), StringTable.GetString(2904775), ConstantHashValue(338))
                        ' Slot (165) uses the same FormatRaw entry as the second family's variant
                        ' 0.
                        ReportForm(ConstantHashValue(165)) = RA.FormatRaw(StringTable.GetString(2904927))
                        ' Variant 0 keeps type 96 and the fourth arguments (1744) and (1745) but
                        ' changes captions, helps and last arguments. Help 2824774 is the one on
                        ' the first family's range button at slot (24).
                        ReportForm(ConstantHashValue(3259)) = RA.BuildRangeButton(CType(ConstantHashValue(96), Enums._RangeType), StringTable.GetString(2951534), StringTable.GetString(2824774), ConstantHashValue(1744), ConstantHashValue(2675))
                        ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(96), Enums._RangeType), StringTable.GetString(2953519), StringTable.GetString(2977579), ConstantHashValue(1745), ConstantHashValue(3254))
                        ' Here variant 0 fills ReportForm(ConstantHashValue(1515)) with
                        ' FormatWithCount over the same string entry that the second family passes
                        ' to FormatRaw.
                        ReportForm(ConstantHashValue(1515)) = RA.FormatWithCount(StringTable.GetString(2928111), ConstantHashValue(1562))
                        ' Slot (1518) here ends with ConstantHashValue(2671), not with the slot's
                        ' own entry as in the second family.
                        ReportForm(ConstantHashValue(1518)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2977657), StringTable.GetString(2977628), ConstantHashValue(1743), ConstantHashValue(2671))
                        ' Slot (7) ends with (3267). Its help 2864609 is the first family's help
                        ' on slot (12).
                        ReportForm(ConstantHashValue(7)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2977617), StringTable.GetString(2864609), ConstantHashValue(1743), ConstantHashValue(3267))
                        ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(4))
                        ReportForm(ConstantHashValue(2708)) = RA.BuildLabelPlain(StringTable.GetString(2917162))
                    Case 1
                        ReportForm(ConstantHashValue(1518)) = RA.FormatWithCount(StringTable.GetString(2917210), ConstantHashValue(1562))
                        ' Variants 1 and 2 keep type 203 and the fourth arguments (1746) and
                        ' (1747) of the second family, but every caption, help and last argument
                        ' differs.
                        ReportForm(ConstantHashValue(3259)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2977667), StringTable.GetString(2977747), ConstantHashValue(1746), ConstantHashValue(4055))
                        ' Help entry 2879957 is the one the first family uses on its range button
                        ' at slot (15).
                        ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2977732), StringTable.GetString(2879957), ConstantHashValue(1747), ConstantHashValue(3270))
                        ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(4))
                        ' In variant 1, slots (1518), (147) and (2708) are built exactly as in the
                        ' second family's variant 1.
                        ReportForm(ConstantHashValue(2708)) = RA.BuildLabelPlain(StringTable.GetString(2923806))
                    Case 2
                        ReportForm(ConstantHashValue(1518)) = RA.FormatWithCount(StringTable.GetString(2923849), ConstantHashValue(1562))
                        ReportForm(ConstantHashValue(3259)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2975926), StringTable.GetString(2976074), ConstantHashValue(1746), ConstantHashValue(3445))
                        ReportForm(ConstantHashValue(12)) = RA.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), StringTable.GetString(2976226), StringTable.GetString(2976193), ConstantHashValue(1747), ConstantHashValue(3431))
                        ReportForm(ConstantHashValue(147)) = RA.BuildLabelForIndex(ConstantHashValue(4))
                        ' Variant 2's labels at slots (2708) and (3183) match the second family's
                        ' variant 2. The difference lies in the ConstantHashValue(4) passed to
                        ' BuildLabelForIndex.
                        ReportForm(ConstantHashValue(2708)) = RA.BuildLabelSizedBasic(StringTable.GetString(2923996))
                        ReportForm(ConstantHashValue(3183)) = RA.BuildLabelPlain(StringTable.GetString(2941543))
                End Select
                ' As in the second family, slots (139) and (11) are filled after the Select
                ' whatever the variant.
                ReportForm(ConstantHashValue(139)) = RA.FormatRaw(StringTable.GetString(2941685))
                ReportForm(ConstantHashValue(11)) = RA.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), StringTable.GetString(2879948), StringTable.GetString(2870341), ConstantHashValue(1743), ConstantHashValue(1548))
                RA.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(339), ConstantHashValue(1) <> 0)
                ' From slot (528) through the title at slot (1174), this family matches the second
                ' family call for call.
                ReportForm(ConstantHashValue(528)) = RA.FormatPlain(StringTable.GetString(2800248))
                text = RA.ComposeText(StringTable.GetString(2839457), "")
                ReportForm(ConstantHashValue(654)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2862170), StringTable.GetString(2862301) & text)
                RA.SavePage()
                ReportForm(ConstantHashValue(739)) = RA.FormatRaw(StringTable.GetString(2862389))
                ReportForm(ConstantHashValue(264)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2804475), StringTable.GetString(2804469), ConstantHashValue(206))
                ReportForm(ConstantHashValue(547)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2804563), StringTable.GetString(2807399), ConstantHashValue(218))
                RA.Indent()
                ReportForm(ConstantHashValue(562)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2807456), StringTable.GetString(2834103), ConstantHashValue(199), ConstantHashValue(3300), ConstantHashValue(88))
                RA.Unindent()
                ReportForm(ConstantHashValue(194)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2834087), StringTable.GetString(2820486), ConstantHashValue(85))
                ReportForm(ConstantHashValue(522)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2820656), StringTable.GetString(2820651), ConstantHashValue(206))
                ReportForm(ConstantHashValue(474)) = RA.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2862496), StringTable.GetString(2866031), ConstantHashValue(218))
                RA.Indent()
                ReportForm(ConstantHashValue(657)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2866103), StringTable.GetString(2834103), ConstantHashValue(199), ConstantHashValue(3300), ConstantHashValue(88))
                RA.Unindent()
                RA.RestorePage()
                ReportForm(ConstantHashValue(332)) = RA.FormatRaw(StringTable.GetString(2866076))
                ReportForm(ConstantHashValue(805)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2800201), StringTable.GetString(2800314) & RA.ComposeText(ButtonLabelTables.BuildHeaderText(), ""), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(173))
                RA.Indent()
                text = RA.ComposeText(StringTable.GetString(2800541), "")
                ReportForm(ConstantHashValue(71)) = RA.BuildLabelText(StringTable.GetString(2800558), ConstantHashValue(1), ConstantHashValue(156), text, ConstantHashValue(306))
                RA.Unindent()
                text = RA.ComposeText(StringTable.GetString(2800583), "")
                ReportForm(ConstantHashValue(72)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2798691), StringTable.GetString(2798667) & text, ConstantHashValue(218), ConstantHashValue(0), ConstantHashValue(218))
                ButtonLabelTables.FillPrimaryButtons(ConstantHashValue(1), ReportForm, RA)
                RA.MoveTo(ConstantHashValue(309), ConstantHashValue(507))
                RA.ItemPage -= ConstantHashValue(1)
                ReportForm(ConstantHashValue(1549)) = RA.FormatPlain(StringTable.GetString(2800248))
                ReportForm(ConstantHashValue(1092)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2800201), StringTable.GetString(2800314) & RA.ComposeText(ButtonLabelTables.BuildFooterText(), ""), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(173))
                RA.Indent()
                text = RA.ComposeText(StringTable.GetString(2800394), "")
                ReportForm(ConstantHashValue(4292)) = RA.BuildLabelText(StringTable.GetString(2800558), ConstantHashValue(1), ConstantHashValue(156), text, ConstantHashValue(265))
                RA.Unindent()
                text = RA.ComposeText(StringTable.GetString(2798827), "")
                ReportForm(ConstantHashValue(3454)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(2798854), StringTable.GetString(2798945) & text)
                ButtonLabelTables.FillSecondaryButtons(ConstantHashValue(1), ReportForm, RA)
                RA.MoveTo(ConstantHashValue(353), ConstantHashValue(149))
                ReportForm(ConstantHashValue(268)) = RA.FormatPlain(StringTable.GetString(2799036))
                ReportForm(ConstantHashValue(108)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799001), StringTable.GetString(2798984))
                ReportForm(ConstantHashValue(3278)) = RA.FormatPlain(StringTable.GetString(2840223))
                ReportForm(ConstantHashValue(530)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2840299), StringTable.GetString(2840376))
                ReportForm(ConstantHashValue(1520)) = RA.FormatPlain(StringTable.GetString(2840412))
                ReportForm(ConstantHashValue(1986)) = RA.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), StringTable.GetString(2838542), StringTable.GetString(2838649), ConstantHashValue(116))
                ReportForm(ConstantHashValue(1521)) = RA.BuildFullButtonSize(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2838608), StringTable.GetString(2838595), ConstantHashValue(116))
                RA.MoveTo(ConstantHashValue(472), ConstantHashValue(206))
                ReportForm(ConstantHashValue(304)) = RA.FormatPlain(StringTable.GetString(2839412))
                ReportForm(ConstantHashValue(3)) = RA.BuildLabelTextSimple(StringTable.GetString(2809902), ConstantHashValue(1), ConstantHashValue(207), StringTable.GetString(2809874))
                ReportForm(ConstantHashValue(3266)) = RA.BuildLabelTextOffset(StringTable.GetString(2810350), ConstantHashValue(1), ConstantHashValue(207), RA.CurrentHeight + ConstantHashValue(65))
                ReportForm(ConstantHashValue(16)) = RA.BuildLabelTextBasic(StringTable.GetString(2810326), ConstantHashValue(1), ConstantHashValue(2210))
                ReportForm(ConstantHashValue(299)) = RA.BuildLabelTextSimple(StringTable.GetString(2810409), ConstantHashValue(1), ConstantHashValue(4755), StringTable.GetString(2805281))
                ReportForm(ConstantHashValue(62)) = RA.BuildLabelTextOffset(StringTable.GetString(2804370), ConstantHashValue(1), ConstantHashValue(207), RA.CurrentHeight + ConstantHashValue(65))
                ReportForm(ConstantHashValue(678)) = RA.BuildLabelA()
                ReportForm(ConstantHashValue(98)) = RA.BuildLabelC()
                ReportForm(ConstantHashValue(4189)) = RA.FormatDefault()
                ReportForm(ConstantHashValue(27)) = RA.BuildLabelB()
                ReportForm(ConstantHashValue(136)) = RA.TextHeadingC()
                ReportForm(ConstantHashValue(65)) = RA.MakeTitle(StringTable.GetString(2790958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1174)) = RA.MakeTitle(StringTable.GetString(2790921), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Titles for slot (120) use the same three variant entries as the second family,
                ' 2934033, 2934177 and 2934167.
                Select Case index - ConstantHashValue(95)
                    Case 0
                        ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2934033), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 1
                        ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2934177), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 2
                        ReportForm(ConstantHashValue(120)) = RA.MakeTitle(StringTable.GetString(2934167), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                ReportForm(ConstantHashValue(4290)) = RA.MakeTitle(StringTable.GetString(2864280), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(3176)) = RA.MakeTitle(StringTable.GetString(2791326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(307)) = RA.FormatPlain(StringTable.GetString(2791311))
                ReportForm(ConstantHashValue(48)) = RA.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(2791418), StringTable.GetString(2809906), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The metrics values and the fontIndex mapping below match the second family, so a
                ' given variant number gets the same LayoutGridC call in both families.
                metrics.anme = ConstantHashValue(258)
                metrics.Offset3 = ConstantHashValue(170)
                metrics.anmr = ConstantHashValue(146)
                metrics.anms = ConstantHashValue(248)
                metrics.anmt = ConstantHashValue(251)
                Select Case index - ConstantHashValue(95)
                    Case 0
                        fontIndex = ConstantHashValue(2672)
                    Case 1
                        fontIndex = ConstantHashValue(4757)
                    Case 2
                        fontIndex = ConstantHashValue(2674)
                End Select
                ' Example: for index equal to ConstantHashValue(95), fontIndex becomes
                ' ConstantHashValue(2672), and this call receives the same arguments as the second
                ' family's variant 0.
                PanelLayoutHelper.LayoutGridC(fontIndex, metrics, ReportForm, RA, ConstantHashValue(85), ConstantHashValue(1))
                RA.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                ReportForm(ConstantHashValue(300)) = RA.FormatPlain(StringTable.GetString(2879616))
                ReportForm(ConstantHashValue(4289)) = RA.BuildLabelTextBasic(StringTable.GetString(2879735), ConstantHashValue(1), ConstantHashValue(3374))
                fromtop_L = ConstantHashValue(353)
                RA.SavePage()
                ReportForm(ConstantHashValue(119)) = RA.BuildLabelSizedSimple(StringTable.GetString(2776075), ConstantHashValue(103))
                ReportForm(ConstantHashValue(32)) = RA.BuildHeadingButton()
                RA.Indent()
                ReportForm(ConstantHashValue(33)) = RA.BuildLabelTextOffset(StringTable.GetString(2776481), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                RA.Unindent()
                RA.RestorePage()
                fromtop_L = ConstantHashValue(353)
                ReportForm(ConstantHashValue(5)) = RA.BuildLabelSizedSimple(StringTable.GetString(2798013), fromtop_L + ConstantHashValue(65))
                ReportForm(ConstantHashValue(97)) = RA.BuildHeadingButtonIndexed(fromtop_L + ConstantHashValue(120))
                RA.Indent()
                ReportForm(ConstantHashValue(95)) = RA.BuildLabelTextOffset(StringTable.GetString(2776481), ConstantHashValue(0), ConstantHashValue(1273), fromtop_L + ConstantHashValue(81))
                RA.Unindent()
                RA.MoveTo(ConstantHashValue(173), ConstantHashValue(206))
                ReportForm(ConstantHashValue(64)) = RA.TextHeadingE()
                ReportForm(ConstantHashValue(41)) = RA.MakeFooter(StringTable.GetString(2790958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1185)) = RA.MakeFooter(StringTable.GetString(2790921), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Select Case index - ConstantHashValue(95)
                    Case 0
                        ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2934033), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 1
                        ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2934177), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case 2
                        ReportForm(ConstantHashValue(962)) = RA.MakeFooter(StringTable.GetString(2934167), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                ReportForm(ConstantHashValue(3309)) = RA.MakeFooter(StringTable.GetString(2840183), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(1162)) = RA.MakeFooter(StringTable.GetString(2840145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ReportForm(ConstantHashValue(121)) = RA.FormatPlain(StringTable.GetString(2840130))
                ' The margin bracket and its eight buttons are unchanged from the first family.
                RA.SavePage()
                RA.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
                ReportForm(ConstantHashValue(85)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2788710), StringTable.GetString(2788691))
                ReportForm(ConstantHashValue(55)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2788897), StringTable.GetString(2790958))
                ReportForm(ConstantHashValue(59)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2790938), StringTable.GetString(2790921))
                ReportForm(ConstantHashValue(2601)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791040), StringTable.GetString(2791347))
                ReportForm(ConstantHashValue(4054)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791350), StringTable.GetString(2798452))
                ReportForm(ConstantHashValue(4689)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2791330), StringTable.GetString(2798434))
                ReportForm(ConstantHashValue(3182)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799086), StringTable.GetString(2799066))
                ReportForm(ConstantHashValue(4539)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2799061), StringTable.GetString(2799043))
                RA.RestorePage()
                ' The third argument, ConstantHashValue(309), is also the second SetMargins
                ' argument just above, in every family.
                RA.LayoutColumns(ConstantHashValue(737), ConstantHashValue(89), ConstantHashValue(309))
                ' The trailing variant buttons use the same entries as the second family. For each
                ' variant, slots (1161) to (1172) therefore end up built the same way in both
                ' families.
                Select Case index - ConstantHashValue(95)
                    Case 0
                        ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2934651), StringTable.GetString(2932967))
                        ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2933020), StringTable.GetString(2799127))
                        ReportForm(ConstantHashValue(1165)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2933295), StringTable.GetString(2933489))
                        ReportForm(ConstantHashValue(1172)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2933728), StringTable.GetString(2939937))
                    Case 1
                        ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2939921), StringTable.GetString(2940008))
                        ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2940222), StringTable.GetString(2799182))
                    Case 2
                        ReportForm(ConstantHashValue(1161)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2940168), StringTable.GetString(2940329))
                        ReportForm(ConstantHashValue(1163)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2937747), StringTable.GetString(2899016))
                End Select
                ReportForm(ConstantHashValue(1175)) = RA.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2899135), StringTable.GetString(2897958))

            ' An unhandled offset returns at once. headermsg, formcount and ReportForm keep the
            ' caller's values and RA is not touched, so a caller must not assume a fresh array
            ' after this call.
            Case Else
                Return
        End Select
    End Sub
End Module
