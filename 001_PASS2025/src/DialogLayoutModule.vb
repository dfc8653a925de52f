''' <summary>
''' DialogLayoutModule holds only BuildDialogItems. A module's members are shared, so this code
''' keeps no state of its own between calls. Everything that carries over from one call on state to
''' the next lives in the state argument. In these comments (n) stands for
''' ConstantTable2.ConstantHashValue(n), slot (n) for the items element at that index, and text n
''' for StringTable.GetText(n).
''' </summary>
Module DialogLayoutModule
	''' <summary>
	''' Fills the dialog description for one procedure. itemId picks the branch; branch +k below
	''' means Case (582) + k, and branch 0 means (582) itself. caption, itemCount and items are
	''' outputs written through ByRef. state is driven through its Set, Begin/End, Save/Restore and
	''' build calls strictly in source order, and every build call is made against whatever the
	''' calls before it left in state. itemId is only read. When itemId matches no Case there is no
	''' Case Else, so caption, itemCount and items keep the caller's values and state is never
	''' touched.
	''' </summary>
	Public Sub BuildDialogItems(ByRef itemId As Integer, ByRef caption As String, ByRef itemCount As Integer, ByRef items() As String, ByRef state As PanelLayoutHelper.PanelState)
		' The Case values are computed at run time, (582) plus an offset, and VB tests them top to
		' bottom and runs only the first that equals itemId. With a base B, itemId = B + 4 runs
		' the branch whose SetPageVisibility gets (238). The offsets listed are 0, 1 and 3 through
		' 9; B + 2, or any other id, matches none of them.
		Select Case itemId
			' Branch 0 has itemCount (448), a three-part joined caption at slot (1), three check
			' buttons and a block of proportion ranges. It uses LayoutDefault and LayoutPanel,
			' three titles, three footers and seven toggles in one run. Branch +1 repeats it with
			' more proportion ranges and toggles.
			Case ConstantTable2.ConstantHashValue(582)
				' Every branch sets the same caption text, 9938; only itemCount, items and the
				' calls on state differ between procedures.
				caption = StringTable.GetText(9938)
				' itemCount is written through its ByRef parameter before the ReDim that reads it.
				' For a caller that passes a plain variable, the count is already visible if any
				' later build in this branch throws. The ReDim reads this same variable rather
				' than calling ConstantHashValue(448) again, so the array's upper bound is exactly
				' the value just stored for the caller.
				itemCount = ConstantTable2.ConstantHashValue(448)
				' ReDim without Preserve drops the array the caller passed in and creates a new
				' one of itemCount + 1 slots, indices 0 to itemCount, all Nothing. A count of N
				' gives indices 0 through N. Because items is ByRef, the caller's variable ends up
				' holding this new array. Every index written below must stay at or under
				' itemCount, or the assignment throws IndexOutOfRangeException. Slots the branch
				' never assigns stay Nothing.
				ReDim items(0 To itemCount)
				' ConstantHashValue(1) <> 0 turns the table value into the Boolean this argument
				' takes; it is True only when that entry is nonzero. The same expression is passed
				' to every SetPageVisibility, SetPageLayout, BackupPage and RestoreBackup call in
				' this method.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' mainCpt, tiltleCpt and userCpt are declared inside this Case. Each Case block in
				' VB is its own scope, so the other branches can Dim the same names without a
				' clash and none of them sees this branch's values.
				Dim mainCpt As String = StringTable.GetText(2484)
				' The three caption parts are read into locals first and then joined. Nothing else
				' in this branch reads mainCpt, tiltleCpt or userCpt, so changing one of these
				' texts changes only the caption handed to FormatCaption for slot (1).
				Dim tiltleCpt As String = StringTable.GetText(2479)
				' userCpt, text 2437, is the last part of the join and gets no separator after it,
				' so the joined caption ends with that text. With parts A, B and C, the result
				' reads A, separator, B, separator, C.
				Dim userCpt As String = StringTable.GetText(2437)
				' The parts are joined with text 2526 between each pair and nothing at either end.
				' Parts A, B and C give A sep B sep C: two separators for three parts. The
				' four-part and five-part joins in branches +4 and +6 to +9 follow the same rule,
				' with three and four separators.
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt
				' (583) in the second argument belongs to this branch; branch +1 passes (598) in
				' the same place, and the other arguments match.
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(583), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(584))

				' Text 2509 goes to slot (295) in branches 0, +1 and +4. Branches +6 to +8 place
				' the same text at slot (137), and branch +9 builds no item with it. A change to
				' this heading has to follow the slot each branch uses, not this index.
				items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(2509))
				' The three check buttons at (6), (4) and (18) all pass (0) as the third argument.
				' Only the one at (4) carries a second text, 1562. Their last arguments are (149),
				' (158) and (306).
				items(ConstantTable2.ConstantHashValue(6)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(1351), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(585), ConstantTable2.ConstantHashValue(586), "", ConstantTable2.ConstantHashValue(149))
				' Branch +1 keeps (587) as the fourth argument here and replaces only the fifth,
				' (588), with (600). No branch after +1 builds a check at slot (4), so this form
				' with the second text 1562 exists only in branches 0 and +1.
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(1436), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(587), ConstantTable2.ConstantHashValue(588), StringTable.GetText(1562), ConstantTable2.ConstantHashValue(158))
				' The check at slot (18) exists only in branches 0 and +1. Branch +1 replaces both
				' its fourth and fifth arguments, with (601) and (602). For the checks at (6) and
				' (4), branch +1 changes only the fifth argument.
				items(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(322), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(589), ConstantTable2.ConstantHashValue(590), "", ConstantTable2.ConstantHashValue(306))
				' Texts 431 and 421 frame the Alpha and Power ranges in every branch. Branches 0
				' to +5 write them to slots (23) and (272); branches +6 to +9 write the same texts
				' to (328) and (138). Only branch +4 puts a third text, 78773, between them.
				items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(421))
				' Every branch builds Alpha with text 553, help text 26299 and the pair (174),
				' (175). Power differs in its help text and, in branches +3 and +5, in its last
				' argument (616).
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Help text 30262 on the Power range appears in branches 0, +1, +4, +6 and +9.
				' Branches +3, +5, +7 and +8 use 39931 instead. The fourth argument, (43), is the
				' same in every branch that builds Power.
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(30262), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				' Text 30461 introduces the block that follows, here a single count range. It sits
				' at slot (273) in branches 0 to +5 and at slot (329) in branches +6 to +9, so the
				' heading slot moves together with the rest of those branches' layout.
				items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(30461))
				' The count range passes (330) as its fourth argument. The count, size, sample and
				' repeat ranges of branches +4 to +9 pass the same value. Its last argument (591)
				' is the only part of this call that branch +1 changes, to (603).
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(28741), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(591))
				' Text 28878 heads the proportion block. Branches 0 to +5 put it at slot (282) and
				' branches +6 to +9 at slot (303). The raw text at slot (287) that follows is
				' built only in branches 0 and +1.
				items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(28878))
				items(ConstantTable2.ConstantHashValue(287)) = state.FormatRaw(StringTable.GetText(29507))
				' Every proportion range in branches 0, +1 and +4 passes (471) as its fourth
				' argument, and they differ only in the fifth. Here (592) and (593) serve slots
				' (2) and (12); branch +1 uses (604) and (605) for the same two slots.
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(19673), StringTable.GetText(19655), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(592))
				' Help text 19739 on this range is reused in branches +3 and +5 as the help of the
				' Total range at (117), and in branches +6 to +9 as the help of the Difference
				' range at (7).
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(19774), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(593))
				' Each BeginIndent here is followed a few lines later by its EndIndent, and none
				' are nested. Builds between the two are made under whatever BeginIndent left in
				' state.
				state.BeginIndent()
				' This check reuses text 19774, the first text of the proportion range at slot
				' (12) just above.
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(19774), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(594), ConstantTable2.ConstantHashValue(595), "", ConstantTable2.ConstantHashValue(420))
				' EndIndent closes the pair right after the single check, so slot (15) is the only
				' item built between BeginIndent and EndIndent here. The raw text and the range
				' that follow are outside the pair.
				state.EndIndent()
				' The raw text 19743 at slot (296) is built after EndIndent, outside the Begin/End
				' pair, and separates the indented check from the last proportion range. Branch +1
				' builds the same item at the same slot and in the same position.
				items(ConstantTable2.ConstantHashValue(296)) = state.FormatRaw(StringTable.GetText(19743))
				' Text 19819 is the first text of the range at slot (7) here. Branch +1 puts 19774
				' at slot (7) and moves 19819 to slot (9), so the same slot carries different
				' texts in the two branches even though their structure matches.
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(19819), StringTable.GetText(19786), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(596))
				' This SetSpacing runs after the proportion ranges, so only the items from slot
				' (304) on are built after it.
				state.SetSpacing(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
				' Text 19879 directly follows a SetSpacing call in every branch. It goes to slot
				' (304) in branches 0 to +5 and to slot (335) in branches +6 to +9.
				items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(19879))
				' The label at slot (3) is built with the same text, 19846, and the same two
				' values, (1) and (207), in every branch. It always comes right after text 19879
				' and right before the label that names the spacer's slot.
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				' BuildLabelForIndex gets the same index that receives the spacer two lines down,
				' (16) here. Every branch keeps the two equal: (16) in branches 0, +1 and +4, and
				' (109) in +3, +5 and +6 to +9. Changing one without the other points the label at
				' a different slot.
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				' This Begin/End pair holds only the spacer. The label at (30) that names the
				' spacer's slot is built just before it, outside the pair, so only the spacer is
				' made under whatever BeginIndent leaves in state.
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildSpacer()
				state.EndIndent()
				' LayoutDefault runs part way through the branch. Any reading of items it does
				' sees only the slots filled above this line. The label, title, footer and toggle
				' slots below are still Nothing when it runs, so moving one of those builds above
				' this call, or this call below them, changes what it sees. Branch +4 passes (1)
				' as the first argument where branches 0, +1, +3 and +5 pass (0). Branches +6 to
				' +9 do not call it.
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, state)
				' The labels A and C, FormatDefault, label B and heading C are built right after
				' the layout call, in the same order in every branch that calls LayoutDefault.
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				' Label A, written just above, goes to slot (11) in branches 0, +1, +4 and +6 to
				' +9, and to (637) in branches +3 and +5, where (11) holds a check. Label C always
				' goes to slot (98). Branches +3 and +5 to +9 also pass (98) as the first
				' SetSpacing value, but the slot and that argument are separate reads of the
				' table.
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				' Slot (471) is also the value every proportion range above passes as its fourth
				' argument. Both come from the same table entry, but they are independent uses:
				' changing the slot index on this line leaves the ranges' arguments as they are.
				items(ConstantTable2.ConstantHashValue(471)) = state.FormatDefault()
				' Label B goes to slot (27) in every branch, always between FormatDefault and
				' heading C. BuildLabelB takes no arguments, so what it builds is set by the calls
				' made on state before it.
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				' Heading C is written to slot (136) in branches 0 to +5 and to slot (336) in
				' branches +6 to +9. In every branch it is the last label item before the title
				' block.
				items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()

				' The three MakeTitle calls all pass (15), (210), (211) and three zeros, and
				' differ only in text and slot. The MakeFooter calls below pass (219) where the
				' titles pass (211), with the same texts in the same order.
				items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The first two titles reuse texts 553 and 31371, the first texts of the Alpha and
				' Power ranges, and the matching footers further down repeat them. Every branch
				' that builds titles starts with this same pair in this order.
				items(ConstantTable2.ConstantHashValue(180)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text 19907 for the third title is shared with the footer at slot (43). Branches
				' +1 and +4 keep that pairing; branch +4 adds two titles, with texts 109138 and
				' 109286, before this one.
				items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(19907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text 20003 always sits directly before the command button at slot (48). Branches
				' 0 to +5 write it to slot (307) and branches +6 to +9 to slot (81), where it
				' follows the RestoreBackup that closes the title block.
				items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(20003))
				' The command button at slot (48) is built with identical arguments in every
				' branch, directly before that branch's layout call.
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel runs after the titles and the command button but before the heading,
				' footers and toggles, so the timing note on LayoutDefault applies here too. Its
				' last argument, (85), is the same index the first toggle below is written to;
				' that holds for the layout call in every branch. (597) belongs to this branch;
				' branch +1 passes (611).
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(597), items, state, ConstantTable2.ConstantHashValue(85))
				' This repeats the SetSpacing made before slot (304), with the same two values,
				' now after LayoutPanel has run.
				state.SetSpacing(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
				' Heading E goes to slot (64) in every branch, just before the footers.
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				' The footer slots (41), (42) and (43) pair with the title slots (65), (180) and
				' (120) by text: 553, 31371 and 19907 in that order. Only the fourth MakeFooter
				' argument, (219), separates these calls from the title calls.
				items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(42)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(43)) = state.MakeFooter(StringTable.GetText(19907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text 16410 at slot (121) comes just before the toggle block in branches 0 to +5.
				' In branches +6 to +9, slot (121) holds text 138577 inside the entry block, and
				' text 158248 at slot (339) comes before the toggles instead.
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(16410))
				' SetMargins is applied after the footers, so it affects only the toggles built
				' below it.
				state.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(158))
				' BuildFullButtonBasic takes only a type and two texts; the BuildButtonBasic calls
				' in branches +6 to +9 also take two table values per toggle.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(16626), StringTable.GetText(24018))
				' The second texts of the toggles at (56), (54) and (57) are 28741, 31371 and 553.
				' These are the first texts of the count, Power and Alpha ranges built earlier in
				' this branch.
				items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24444), StringTable.GetText(28741))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24421), StringTable.GetText(31371))
				items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(22758), StringTable.GetText(553))
				' Branch +1 keeps this (58) pair, 48364 and 48338, but changes the pair at (59).
				' It moves the pair that branch 0 puts at (115), 45944 and 45960, to its slot
				' (55), and reuses 48427 at its slot (115).
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(48364), StringTable.GetText(48338))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(48427), StringTable.GetText(48496))
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(45944), StringTable.GetText(45960))
			' Branch +1 follows branch 0 line for line as far as the proportion block. It differs
			' in its own constants for slot (1), the check buttons and the count and proportion
			' ranges, and in texts 36415 and 19774 on the proportion buttons. It adds three more
			' proportion ranges at (107), (9) and (112), uses LayoutPanel with (611), and builds
			' ten toggles instead of seven.
			Case ConstantTable2.ConstantHashValue(582) + 1
				' The Case expression is (582) + 1 in Integer arithmetic, and it is evaluated only
				' when itemId did not equal (582). Under VB's default overflow checks, a (582)
				' equal to Integer.MaxValue would throw OverflowException while Select Case tests
				' this Case, and the same holds for each later offset.
				caption = StringTable.GetText(9938)
				' Branch +1 reserves the same (448) slots as branch 0 but writes more items: three
				' more proportion ranges at (107), (9) and (112), and three more toggles at (60),
				' (55) and (51). Each of these indices must still be at or below (448).
				itemCount = ConstantTable2.ConstantHashValue(448)
				' Each branch runs its own ReDim, so an array left in items by an earlier call,
				' from this branch or another, is never read here. Whatever a previous call wrote
				' is replaced the moment this line runs.
				ReDim items(0 To itemCount)
				' This visibility call is identical to branch 0's. Across branches only the first
				' argument varies, and here it is the same (271) that branch 0 passes.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' The caption parts use the same three texts as branch 0, 2484, 2479 and 2437,
				' joined the same way, so fscv matches branch 0's and the slot (1) item differs
				' only through its second argument.
				Dim mainCpt As String = StringTable.GetText(2484)
				Dim tiltleCpt As String = StringTable.GetText(2479)
				Dim userCpt As String = StringTable.GetText(2437)
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt
				' Same call shape as slot (1) in branch 0, with (598) in the second argument.
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(598), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(584))

				' From here to the proportion block, only constant arguments change from branch 0;
				' the texts and slots follow branch 0 item for item.
				items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(2509))
				' Only the fifth argument differs from branch 0's check at slot (6): (599) here
				' against (586). The text 1351, the (0), the (585) and the (149) are the same.
				items(ConstantTable2.ConstantHashValue(6)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(1351), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(585), ConstantTable2.ConstantHashValue(599), "", ConstantTable2.ConstantHashValue(149))
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(1436), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(587), ConstantTable2.ConstantHashValue(600), StringTable.GetText(1562), ConstantTable2.ConstantHashValue(158))
				' Both (601) and (602) replace branch 0's (589) and (590), so this check shares
				' only its type, text 322, the (0) and the (306) with branch 0's check at the same
				' slot.
				items(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(322), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(601), ConstantTable2.ConstantHashValue(602), "", ConstantTable2.ConstantHashValue(306))
				items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Power and Alpha are identical to branch 0 here. Within this block, only the last
				' arguments of the count and proportion ranges and the texts on slots (12) and (7)
				' set the two branches apart.
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(30262), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(30461))
				' (603) in place of branch 0's (591) is the only change to the count range; its
				' texts, type and fourth argument (330) are unchanged.
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(28741), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(603))
				items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(28878))
				items(ConstantTable2.ConstantHashValue(287)) = state.FormatRaw(StringTable.GetText(29507))
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(19673), StringTable.GetText(19655), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(604))
				' Text 36415 is both the first text of this range and of the indented check below,
				' as 19774 is in branch 0.
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(36415), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(605))
				' The Begin/End pair again wraps a single check at slot (15), as in branch 0. Here
				' the check's text, 36415, matches the range at (12) just above, which replaces
				' branch 0's 19774.
				state.BeginIndent()
				' The indented check keeps (594) and (420) from branch 0 and takes (606) where
				' branch 0 passes (595).
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(36415), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(594), ConstantTable2.ConstantHashValue(606), "", ConstantTable2.ConstantHashValue(420))
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(296)) = state.FormatRaw(StringTable.GetText(19743))
				' With 19774 at slot (7), that text appears here as the first text of range (7)
				' and no longer at slot (12), where 36415 took its place. The help text 19786 is
				' the same as branch 0's range at (7).
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(19774), StringTable.GetText(19786), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(607))
				' The four proportion ranges at (7), (107), (9) and (112) share help text 19786
				' and (471); only their first text and last argument differ.
				items(ConstantTable2.ConstantHashValue(107)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(36426), StringTable.GetText(19786), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(608))
				items(ConstantTable2.ConstantHashValue(9)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(19819), StringTable.GetText(19786), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(609))
				items(ConstantTable2.ConstantHashValue(112)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(36502), StringTable.GetText(19786), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(610))
				' SetSpacing comes after all six proportion ranges here. The three extra ranges
				' are built under the same spacing state as the first three, before the spacing
				' changes.
				state.SetSpacing(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildSpacer()
				state.EndIndent()
				' When LayoutDefault runs here, items holds six proportion ranges against three in
				' branch 0. Slots (107), (9) and (112) are filled here and are still Nothing in
				' branch 0 at the same point.
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, state)
				' The five label items after LayoutDefault match branch 0 in slot and call: label
				' A at (11), label C at (98), FormatDefault at (471), label B at (27) and heading
				' C at (136).
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				items(ConstantTable2.ConstantHashValue(471)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()

				items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(180)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(19907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(20003))
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' (611) is the only LayoutPanel argument that differs between branches 0 and +1.
				' The items array it receives already includes the extra proportion ranges and the
				' same titles and command button.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(611), items, state, ConstantTable2.ConstantHashValue(85))
				state.SetSpacing(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(42)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(43)) = state.MakeFooter(StringTable.GetText(19907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(16410))
				' SetMargins with (173) and (158) is unchanged from branch 0. All ten toggles in
				' this branch are built under this single call, with no SavePage, BackupPage or
				' LayoutColumns between them.
				state.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(158))
				' The first two toggles match branch 0 exactly in slot and texts. The differences
				' start at the third toggle, which branch 0 writes to (54) and this branch to
				' (60).
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(16626), StringTable.GetText(24018))
				items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24444), StringTable.GetText(28741))
				' Slot (60) gets the text pair that branch 0 puts at slot (54), while slot (54) in
				' this branch gets a different pair further down. Toggle texts follow the slot per
				' branch, not across branches.
				items(ConstantTable2.ConstantHashValue(60)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24421), StringTable.GetText(31371))
				' Slot (57) keeps branch 0's pair 22758 and 553, and slot (58) below keeps 48364
				' and 48338, so these two toggles are the same in both branches.
				items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(22758), StringTable.GetText(553))
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(48364), StringTable.GetText(48338))
				' Slot (59) receives 34842 and 34831 here, where branch 0 uses 48427 and 48496.
				' Text 48427 reappears below at slot (115), paired with 34924.
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(34842), StringTable.GetText(34831))
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(48427), StringTable.GetText(34924))
				' Slot (54) is written late in this run, with 34900 and 35003, after (115). The
				' order of writes differs from branch 0 even for the slots both branches fill.
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(34900), StringTable.GetText(35003))
				' The pair 45944 and 45960, which branch 0 writes to slot (115), goes to slot (55)
				' here.
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(45944), StringTable.GetText(45960))
				' Slot (51), with 34982 and 35061, is the tenth and last toggle. After it the
				' Select ends and the method returns with caption, itemCount and items set.
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(34982), StringTable.GetText(35061))
			' Branch +3 has itemCount (301). Its caption comes from FormatCellRange over one text
			' rather than a join. A grouped block of labels placed by ss through mj follows. The
			' toggles are split into two runs around SavePage, RestorePage and LayoutColumns, with
			' no BackupPage/RestoreBackup. Branch +5 repeats this branch with a few different
			' constants, so a structural change here has to be made there too.
			Case ConstantTable2.ConstantHashValue(582) + 3
				' The caption is the same text 9938 as in every branch. This branch's dialog is
				' set apart by the (301) item count, the single-text cell caption and the label
				' groups further down.
				caption = StringTable.GetText(9938)
				' Because itemCount here is (301) rather than (448), an item copied over from
				' branch 0, +1 or +4 can index past the end of this array. Every slot written in
				' this branch has to be at most (301).
				itemCount = ConstantTable2.ConstantHashValue(301)
				ReDim items(0 To itemCount)
				' SetPageVisibility gets (245) as its first argument here. Branches 0 and +1 pass
				' (271), branch +4 passes (238) and branch +5 passes (659). The last two arguments
				' are the same in all of them.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' FormatCellRange takes two values, (612) and (613), where FormatCellWithValue in
				' branches 0, +1 and +4 takes one. The caption is the single text 35035, not a
				' join.
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(612), ConstantTable2.ConstantHashValue(613), state.FormatCaption(StringTable.GetText(35035), ""), ConstantTable2.ConstantHashValue(137))
				' The two text items share (451) and the trailing (0) and (1); only the third
				' argument, (161) or (68), differs.
				items(ConstantTable2.ConstantHashValue(614)) = state.BuildTextItem(StringTable.GetText(39630), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' The text items at (614) and (615) have no counterpart in branches 0, +1 and +4.
				' Branches +6 to +9 build four such items at other slots, passing (667) and (155)
				' where these pass (451).
				items(ConstantTable2.ConstantHashValue(615)) = state.BuildTextItem(StringTable.GetText(39849), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))

				' Texts 431 and 421 sit at slots (23) and (272), as in branch 0. Here they frame
				' the Alpha range at (215) and the Power range at (25) instead of slots (25) and
				' (24).
				items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(421))
				' The Alpha range goes to slot (215) in this branch, and slot (25) holds the Power
				' range. In branches 0, +1, +4 and +6 to +9, slot (25) is Alpha and Power sits at
				' slot (24).
				items(ConstantTable2.ConstantHashValue(215)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Alpha and Power keep the texts and fourth arguments of branch 0 but change
				' slots: Alpha goes to (215) and Power to (25). Slot (24) is not written in this
				' branch. Power's last argument is (616) and its help text 39931 instead of branch
				' 0's (176) and 30262.
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(39931), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(616))

				' Heading 30461 at slot (273) introduces the Repeat range here. Branches +6 to +9
				' build their Repeat range at slot (519) with (330) and (672) instead of (274) and
				' (617).
				items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(30461))
				' The Repeat range at slot (233), with (274) and (617), is the only range under
				' this heading in branches +3 and +5.
				items(ConstantTable2.ConstantHashValue(233)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Repeat, StringTable.GetText(37906), StringTable.GetText(37895), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(617))

				items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(28878))
				' Raw text 38158 at slot (299) replaces branch 0's raw text at (287). It comes
				' right after heading 28878, and the two ratio ranges follow it.
				items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(38158))
				' The two ratio ranges take different pairs of table values, (618)/(619) and
				' (620)/(621); branch +5 changes only their texts and the second value of each
				' pair.
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Ratio, StringTable.GetText(38812), StringTable.GetText(38867), ConstantTable2.ConstantHashValue(618), ConstantTable2.ConstantHashValue(619))
				' The second ratio range goes to slot (15), which in branches 0, +1 and +4 holds
				' the indented check. Branch +5 keeps this text 36979 and the (620) and changes
				' only the help text and last argument.
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Ratio, StringTable.GetText(36979), StringTable.GetText(37026), ConstantTable2.ConstantHashValue(620), ConstantTable2.ConstantHashValue(621))
				' Slots (42) and (43) hold raw text here, while branch 0 puts footers in the same
				' slots. A slot index means a given field only within one branch; the same index
				' names different items across branches.
				items(ConstantTable2.ConstantHashValue(42)) = state.FormatRaw(StringTable.GetText(37105))
				' The Rate range at slot (2) uses (194) and (622) in both branches +3 and +5. Slot
				' (2) holds a proportion range in branches 0, +1 and +4 and a Positive range in
				' branches +6 to +9.
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Rate, StringTable.GetText(64346), StringTable.GetText(64438), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(622))
				' Text 64416 at (43) is the last raw text before the check at slot (11). That
				' check and the Total and Mean ranges after it form the end of the range block.
				items(ConstantTable2.ConstantHashValue(43)) = state.FormatRaw(StringTable.GetText(64416))
				' This check carries text 62633 as its second text and (218) as its last argument.
				' Branch +5 builds the same check with (662), (663) and text 98451.
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(64402), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(623), ConstantTable2.ConstantHashValue(624), StringTable.GetText(62633), ConstantTable2.ConstantHashValue(218))
				' The Total and Mean ranges share (625) as their fourth argument. Total reuses
				' help text 19739, which branch 0 gives its proportion range at (12).
				items(ConstantTable2.ConstantHashValue(117)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Total, StringTable.GetText(62961), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(625), ConstantTable2.ConstantHashValue(626))
				' Mean uses help text 56486, which branches +4 and +6 to +9 also give their Factor
				' ranges. Its last argument is (627) against Total's (626).
				items(ConstantTable2.ConstantHashValue(236)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Mean, StringTable.GetText(62958), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(625), ConstantTable2.ConstantHashValue(627))
				' Raw text 56706 at slot (268) closes the range block. The label groups that
				' follow take their heights from the values computed next.
				items(ConstantTable2.ConstantHashValue(268)) = state.FormatRaw(StringTable.GetText(56706))

				' These values are cumulative, each the previous one plus a step. mm = ss + (173),
				' hh = mm + (206), dd = hh + (206), ww = dd + (146) and mj = ww + (206). With ss =
				' s, mj works out to s + (173) + 3 × (206) + (146). Shifting ss moves all six by
				' the same amount. Changing (206) moves hh by one step, dd and ww by two and mj by
				' three.
				Dim ss As Integer = ConstantTable2.ConstantHashValue(147)
				' As a sample, if (147) were 100, (173) 20, (206) 15 and (146) 30, the chain gives
				' ss 100, mm 120, hh 135, dd 150, ww 180 and mj 195. Each sum is Integer addition,
				' and under VB's default overflow checks a total past Integer.MaxValue throws
				' OverflowException.
				Dim mm As Integer = ss + ConstantTable2.ConstantHashValue(173)
				' hh is mm plus (206). It is the first height that depends on two table steps, so
				' changing either (173) or (206) moves it.
				Dim hh As Integer = mm + ConstantTable2.ConstantHashValue(206)
				Dim dd As Integer = hh + ConstantTable2.ConstantHashValue(206)
				' ww adds (146) rather than (206). The gap between dd and ww is therefore the only
				' step in the chain that does not use (206), and it can be changed without moving
				' hh or dd.
				Dim ww As Integer = dd + ConstantTable2.ConstantHashValue(146)
				' mj adds (206) to ww and is the last value in the chain. It is used by a single
				' indented row under the ss label, so a change to (146) moves that row together
				' with every ww row.
				Dim mj As Integer = ww + ConstantTable2.ConstantHashValue(206)
				' grp is read only as the width that FormatWithWidth gets, both times with an
				' empty text and hh.
				Dim grp As Integer = ConstantTable2.ConstantHashValue(218)

				' The group markers take (628), (629), (630), (632) and (635). (630) is passed
				' three times and (632) twice, at the boundaries between the label groups below.
				items(ConstantTable2.ConstantHashValue(135)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(628))

				' The first label uses height hh for text 56829. It sits between the two markers
				' written to slot (135) and is not indented.
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildLabelWithHeight(StringTable.GetText(56829), hh)
				' This second marker also goes to slot (135), which already holds the (628) marker
				' built two calls earlier. The array keeps only this result, but both
				' BuildGroupMarker calls run against state, in this order.
				items(ConstantTable2.ConstantHashValue(135)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(629))

				' Texts 57004, 57120 and 57331 used here for the label at slot (4) and its two
				' indented rows reappear as the headings of the three groups below.
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildLabelWithHeight(StringTable.GetText(57004), hh)
				state.BeginIndent()
				' The rows at dd and ww are built between BeginIndent and EndIndent, under the
				' label at slot (4), which uses hh. In the headed groups below, these same texts
				' 57120 and 57331 are the headings and use mm.
				items(ConstantTable2.ConstantHashValue(238)) = state.BuildLabelWithHeight(StringTable.GetText(57120), dd)
				items(ConstantTable2.ConstantHashValue(261)) = state.BuildLabelWithHeight(StringTable.GetText(57331), ww)
				state.EndIndent()
				' Marker (630) ends this first block and is followed by FormatWithWidth at slot
				' (297). The second headed group ends the same way, with (630) at slot (104) and
				' FormatWithWidth at slot (298).
				items(ConstantTable2.ConstantHashValue(338)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(630))
				' FormatWithWidth gets an empty text, grp as width and hh as height. The same call
				' is made again for slot (298), so both items are built from identical arguments
				' and can differ only through state.
				items(ConstantTable2.ConstantHashValue(297)) = state.FormatWithWidth("", grp, hh)

				' Marker (632) at slot (631) opens the first headed group. The same (632) is used
				' again at slot (173), just before the third group.
				items(ConstantTable2.ConstantHashValue(631)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(632))
				' Each of the three headed groups, at slots (262), (526) and (527), puts its
				' heading at height mm and its three indented rows at hh, dd and ww in that order.
				' The ss row at slot (218), with its indented mj row, sits between the first and
				' second group.
				items(ConstantTable2.ConstantHashValue(262)) = state.BuildLabelWithHeight(StringTable.GetText(57004), mm)
				state.BeginIndent()
				' Each headed group gives its three rows hh, dd and ww. dd − hh is (206) and ww −
				' dd is (146), so these two table entries set the gaps inside every group.
				items(ConstantTable2.ConstantHashValue(49)) = state.BuildLabelWithHeight(StringTable.GetText(55607), hh)
				items(ConstantTable2.ConstantHashValue(52)) = state.BuildLabelWithHeight(StringTable.GetText(55673), dd)
				items(ConstantTable2.ConstantHashValue(271)) = state.BuildLabelWithHeight(StringTable.GetText(54973), ww)
				state.EndIndent()
				' Slot (16) receives a group marker in this branch, while branches 0, +1 and +4
				' use (16) for the spacer. Here the spacer goes to (109).
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(630))
				' The ss row uses the base value itself, with no step added, and is built outside
				' any Begin/End pair. Only the mj row after it is indented.
				items(ConstantTable2.ConstantHashValue(218)) = state.BuildLabelWithHeight(StringTable.GetText(54957), ss)
				state.BeginIndent()
				' ss and mj each serve one row, at slots (218) and (633). hh, dd and ww each serve
				' several labels across the groups, and mm serves the three group headings.
				items(ConstantTable2.ConstantHashValue(633)) = state.BuildLabelWithHeight(StringTable.GetText(54921), mj)
				state.EndIndent()
				' Marker (635) at slot (634) appears once, after the ss/mj pair and before the
				' second headed group.
				items(ConstantTable2.ConstantHashValue(634)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(635))

				' The second group's heading at slot (526) reuses text 57120, the text of the dd
				' row under slot (4), now at height mm.
				items(ConstantTable2.ConstantHashValue(526)) = state.BuildLabelWithHeight(StringTable.GetText(57120), mm)
				state.BeginIndent()
				' The second group's rows use texts 55101, 55077 and 55059 at slots (50), (53) and
				' (636), in the same hh, dd, ww order as the first group.
				items(ConstantTable2.ConstantHashValue(50)) = state.BuildLabelWithHeight(StringTable.GetText(55101), hh)
				items(ConstantTable2.ConstantHashValue(53)) = state.BuildLabelWithHeight(StringTable.GetText(55077), dd)
				items(ConstantTable2.ConstantHashValue(636)) = state.BuildLabelWithHeight(StringTable.GetText(55059), ww)
				state.EndIndent()
				' Slot (104) takes marker (630), its third use. The first two are at slots (338)
				' and (16).
				items(ConstantTable2.ConstantHashValue(104)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(630))
				items(ConstantTable2.ConstantHashValue(298)) = state.FormatWithWidth("", grp, hh)
				' Slot (173) holds a marker here. (173) is also the step added to ss to get mm,
				' but the slot index and the step are separate reads of the same entry, so moving
				' this marker leaves mm as it is.
				items(ConstantTable2.ConstantHashValue(173)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(632))

				' The third group's heading at slot (527) uses text 57331. The group has no
				' closing marker or FormatWithWidth after its EndIndent; SetSpacing follows
				' directly.
				items(ConstantTable2.ConstantHashValue(527)) = state.BuildLabelWithHeight(StringTable.GetText(57331), mm)
				state.BeginIndent()
				' The third group's rows use texts 55158, 55128 and 55189 at slots (61), (62) and
				' (208), in the same hh, dd, ww order.
				items(ConstantTable2.ConstantHashValue(61)) = state.BuildLabelWithHeight(StringTable.GetText(55158), hh)
				items(ConstantTable2.ConstantHashValue(62)) = state.BuildLabelWithHeight(StringTable.GetText(55128), dd)
				items(ConstantTable2.ConstantHashValue(208)) = state.BuildLabelWithHeight(StringTable.GetText(55189), ww)
				state.EndIndent()
				' SetSpacing gets (98, 206) here. Branches 0 and +1 use (203, 206) at this point
				' and branch +4 uses (137, 206).
				state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				' From text 19879 through heading C, this branch follows branch 0's sequence, with
				' the label, spacer and FormatDefault slots changed as noted.
				items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				' The label at (30) names (109) in this branch, and the spacer below goes to that
				' slot, because (16) already holds a group marker here.
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(109)) = state.BuildSpacer()
				state.EndIndent()
				' When LayoutDefault runs, the label groups, the markers and the two
				' FormatWithWidth items are already in items, together with the ranges above them.
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, state)
				' Label A goes to slot (637) here, since slot (11) already holds the check built
				' in the range block.
				items(ConstantTable2.ConstantHashValue(637)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				' In this branch itemCount is (301), so slot (301) is the last index ReDim
				' created. No index in this branch may exceed it. Branch +5 writes the same last
				' slot.
				items(ConstantTable2.ConstantHashValue(301)) = state.FormatDefault()
				' Label B and heading C keep branch 0's slots (27) and (136), between
				' FormatDefault and the titles.
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()

				' Four titles follow. The first keeps slot (65) and text 553 as in branch 0; the
				' other three use slots that differ from branch 0.
				items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Title slots in this branch are (65), (147), (120) and (105). Branch 0 uses (180)
				' for the second title and has no fourth.
				items(ConstantTable2.ConstantHashValue(147)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The third and fourth titles, with texts 53440 and 76230, have no counterpart in
				' branch 0. The footers at (213) and (111) repeat them.
				items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(53440), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Slot (105) holds the fourth title in branches +3 and +5 only. No other branch
				' writes to that index.
				items(ConstantTable2.ConstantHashValue(105)) = state.MakeTitle(StringTable.GetText(76230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(20003))
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel takes (638) in both +3 and +5, against (597) in branch 0 and (611)
				' in branch +1. Its last argument is still (85), the first toggle's slot.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(638), items, state, ConstantTable2.ConstantHashValue(85))
				' SetSpacing(218, 218) comes before the heading here. The footers then get their
				' own SetMargins call, while branch 0 calls SetMargins only for the toggles.
				state.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
				' Heading E keeps slot (64) and comes after SetSpacing(218, 218). The footer
				' margins are set only after it.
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				' The footers here use margins (98) and (206); the toggles below get their own
				' margins after SavePage.
				state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				' The first footer keeps slot (41) and text 553, as in branch 0. The remaining
				' three move to (110), (213) and (111).
				items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The footers are written to (41), (110), (213) and (111), with the same four
				' texts as the titles and in the same order.
				items(ConstantTable2.ConstantHashValue(110)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(213)) = state.MakeFooter(StringTable.GetText(53440), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(111)) = state.MakeFooter(StringTable.GetText(76230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text 16410 at slot (121) precedes the toggles as in branch 0, but here SavePage
				' comes between it and the first toggle.
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(16410))
				' SavePage comes before the first toggle run under its own margins. RestorePage
				' below comes before LayoutColumns for the second run. Neither BackupPage nor
				' RestoreBackup is used in this branch.
				state.SavePage()
				' The first toggle run gets margins (141) and (309), and (309) is reused as the
				' margin of the second run.
				state.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
				' The first toggle's second text, 24018, matches branch 0's first toggle, with a
				' different first text, 76728.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(76728), StringTable.GetText(24018))
				' Slot (59) takes 76772 and 74785 here. Branch +5 builds the same pair at the same
				' slot.
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(76772), StringTable.GetText(74785))
				' Slot (54) keeps branch 0's pair 24421 and 31371. The next toggle, at (51), takes
				' the 22758 and 553 pair that branch 0 puts at (57).
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24421), StringTable.GetText(31371))
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(22758), StringTable.GetText(553))
				' Slot (55), with 77901 and 78079, is the fifth and last toggle built under
				' margins (141) and (309), before RestorePage.
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(77901), StringTable.GetText(78079))
				' RestorePage is called once here, after the five toggles of the first run and
				' before LayoutColumns. This branch makes no BackupPage or RestoreBackup call.
				state.RestorePage()
				' The second toggle run gets left (264), width (108) and margin (309). (309) is
				' also the second value that SetMargins gets for the first run.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(309))
				' The second run fills (56), (58), (57) and (115) with texts used nowhere else in
				' this branch, all after the LayoutColumns call above.
				items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78050), StringTable.GetText(78090))
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78204), StringTable.GetText(78223))
				items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78328), StringTable.GetText(78312))
				' Slot (115) is the last write of branch +3. After it the Select ends and the
				' method returns with the four outputs set.
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78398), StringTable.GetText(78346))
			' Branch +4 has the same itemCount as branch 0 but a caption joined from texts 78590,
			' 78565 and 78614. It has two check buttons whose second texts are text 69113 followed
			' by a four-part and a five-part join, each followed by its own set of count, percent
			' and factor ranges. It calls LayoutDefault with (1) and LayoutGridB rather than
			' LayoutPanel, and builds all ten toggles in one run.
			Case ConstantTable2.ConstantHashValue(582) + 4
				' Branch +4 keeps the caption text 9938 but builds a different cell caption,
				' joined from its own three texts.
				caption = StringTable.GetText(9938)
				' Branch +4 reserves (448) slots like branch 0 but writes indices that branch 0
				' does not, such as (518), (152), (474), (657) and (654). Each must be at or below
				' (448).
				itemCount = ConstantTable2.ConstantHashValue(448)
				ReDim items(0 To itemCount)
				' (238) is the first visibility argument here. It is also a label slot in branches
				' +3 and +5, a separate use of the same table entry.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' The caption parts come from texts 78590, 78565 and 78614 instead of the 2484,
				' 2479 and 2437 of branches 0 and +1. The separator 2526 is unchanged.
				Dim mainCpt As String = StringTable.GetText(78590)
				Dim tiltleCpt As String = StringTable.GetText(78565)
				Dim userCpt As String = StringTable.GetText(78614)
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt
				' FormatCellWithValue gets (639) and a last argument of (191), where branches 0
				' and +1 pass (583) or (598) and (584). The joined caption is formatted before
				' this call runs.
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(639), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(191))

				items(ConstantTable2.ConstantHashValue(295)) = state.FormatPlain(StringTable.GetText(2509))
				' Only one of branch 0's three checks is kept, at slot (6), with fifth argument
				' (640). Slots (4) and (18) are not written in this branch.
				items(ConstantTable2.ConstantHashValue(6)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(1351), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(585), ConstantTable2.ConstantHashValue(640), "", ConstantTable2.ConstantHashValue(149))
				items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(431))
				' Text 78773 at slot (21) is built only in this branch, between texts 431 and 421.
				' Branches +6 to +9 reuse 78773 as the second text of the toggle at (51).
				items(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetText(78773))
				items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(30262), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				' Heading 30461 at (273) leads into the two check groups. Each check carries a
				' joined text and is followed by its own ranges.
				items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(30461))
				' The first fscv was already passed to FormatCaption for slot (1). Strings are
				' immutable, so reassigning mainCpt, tiltleCpt, userCpt and fscv from here on does
				' not alter that item; only the builds after this point see the new text.
				mainCpt = StringTable.GetText(78790)
				tiltleCpt = StringTable.GetText(68644)
				userCpt = StringTable.GetText(68760)
				' prdCpt is declared here, inside this Case's scope, and reassigned for the
				' five-part join. Its first value is read only by the next join.
				Dim prdCpt As String = StringTable.GetText(68804)
				' Four parts joined give three separators: A sep B sep C sep D.
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt
				' Text 69113 is placed directly before the joined parts with no separator, and the
				' result is this check button's second text.
				items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(68956), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				' The check written just above, at slot (518), uses first text 68956 and (264).
				' The count ranges here pass (330) and the same help text 28843; only their first
				' texts and last arguments (641), (642) and (643) vary, for slots (8), (13) and
				' (14).
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(69232), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
				items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(642))
				items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(643))
				' The Percent ranges at (17) and (521) use (645), and the Factor ranges at (71)
				' and (522) use (649), with different last arguments.
				items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))

				' The Size range at slot (519) uses (330) as its second value, the same as the
				' count ranges above.
				items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Size, StringTable.GetText(72869), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(647))

				' Factor at slot (71), with (649) and (650), closes the first group. The second
				' group repeats Percent and Factor at slots (521) and (522), with (651) and (652).
				items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

				' The second join reuses all four caption names and declares perCpt. These
				' reassignments affect only fscv and the check at slot (152).
				mainCpt = StringTable.GetText(70061)
				tiltleCpt = StringTable.GetText(70033)
				userCpt = StringTable.GetText(95676)
				prdCpt = StringTable.GetText(85282)
				' perCpt, text 110010, is the fifth part and ends the join with no separator after
				' it. With parts A to E, the join reads A, sep, B, sep, C, sep, D, sep, E.
				Dim perCpt As String = StringTable.GetText(110010)
				' Five parts joined give four separators. prdCpt was declared above and is
				' reassigned here; perCpt is declared here.
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt & StringTable.GetText(2526) & perCpt
				' The second check at slot (152) uses first text 110034 and the same 69113 prefix
				' and (264) as the check at (518).
				items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(110034), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))

				' Slots (398) and (520) get the same texts and last arguments, (642) and (643), as
				' slots (13) and (14). They follow the check at slot (152) in the same way those
				' follow the check at slot (518).
				items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(642))
				' Slot (520) repeats slot (14)'s text 67377 and (643), and the Percent range at
				' (521) repeats slot (17)'s texts with a different last argument.
				items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Count, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(643))
				items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))

				' Factor at (522) matches Factor at (71) except for its last argument, (652)
				' instead of (650).
				items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))

				' Text 28878 at (282) follows both check groups here and heads the proportion
				' ranges, as in branch 0.
				items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(28878))

				' This branch builds two proportion ranges, at (2) and (12), with texts 110219 and
				' 108871. Help text 110310 on (2) reappears in branch +5 on its ratio range at
				' (15).
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(110219), StringTable.GetText(110310), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(653))
				' The Begin/End pair wraps a single check at slot (654). No other call in this
				' method writes to that slot.
				state.BeginIndent()
				' This indented check is built with BuildFullButtonSize, where branches 0 and +1
				' use BuildTypedButtonHeight for their indented check. Its second text, 110219, is
				' the first text of the range at slot (2).
				items(ConstantTable2.ConstantHashValue(654)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(110281), StringTable.GetText(110219), ConstantTable2.ConstantHashValue(420))
				state.EndIndent()
				' Slot (12) is built after EndIndent, with last argument (655) and help text
				' 19786, the help text of the later proportion ranges in branches 0 and +1.
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Proportion, StringTable.GetText(108871), StringTable.GetText(19786), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(655))
				' SetSpacing gets (137, 206) here, and the same pair again after LayoutGridB.
				state.SetSpacing(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
				' Text 19879 at (304), the label at (3) and the label naming (16) follow the
				' second SetSpacing target in the same order as branch 0.
				items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildSpacer()
				state.EndIndent()
				' LayoutDefault gets (1) as its first argument only in this branch.
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), items, state)
				' The labels and FormatDefault after LayoutDefault use the same slots as branch 0:
				' (11), (98), (471), (27) and (136).
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				' FormatDefault is written to slot (471) here, as in branches 0 and +1. (471) is
				' also the fourth argument of both proportion ranges in this branch.
				items(ConstantTable2.ConstantHashValue(471)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()

				' Five titles are built before LayoutGridB: (65), (180), (472), (72) and (120).
				' The footers after it go to (41), (42), (474), (657) and (43), in the same text
				' order.
				items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(180)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(472)) = state.MakeTitle(StringTable.GetText(109138), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(72)) = state.MakeTitle(StringTable.GetText(109286), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(19907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(20003))
				' The command button is built with the same arguments as in every other branch,
				' directly before LayoutGridB.
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutGridB takes one more trailing argument than LayoutPanel, (1) here. Its
				' fourth argument is (85), the slot of the first toggle below, as with the other
				' layout calls.
				PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(656), items, state, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))

				' SetSpacing repeats (137) and (206) after LayoutGridB, so the heading and footers
				' are built under that spacing.
				state.SetSpacing(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(42)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The footers at (474) and (657) repeat the title texts 109138 and 109286 of slots
				' (472) and (72).
				items(ConstantTable2.ConstantHashValue(474)) = state.MakeFooter(StringTable.GetText(109138), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(657)) = state.MakeFooter(StringTable.GetText(109286), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(43)) = state.MakeFooter(StringTable.GetText(19907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(16410))
				' All ten toggles below are built in one run under the SetMargins that follows.
				state.SavePage()
				' A SavePage call precedes this SetMargins. No RestorePage, LayoutColumns or
				' RestoreBackup follows in this branch, so all ten toggles are built under margins
				' (137) and (309). (309) is the same second value that branches +3 and +5 use.
				state.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
				' Text 24018 is again the second text of the first toggle, here with first text
				' 109493.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(109493), StringTable.GetText(24018))
				' The toggles at (57) and (54) carry the Alpha and Power pairs 22758/553 and
				' 24421/31371 that branch 0 also uses.
				items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(22758), StringTable.GetText(553))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24421), StringTable.GetText(31371))
				' The toggles at (563) and (658) take texts 109138 and 109286 as their second
				' text, the same texts as the titles at (472) and (72).
				items(ConstantTable2.ConstantHashValue(194)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(100380), StringTable.GetText(101192))
				' The toggles at (56) and (58) take second texts 69257 and 67377, the first texts
				' of the count ranges at (13) and (14).
				items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(101308), StringTable.GetText(69257))
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(101331), StringTable.GetText(67377))
				items(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(99477), StringTable.GetText(109138))
				items(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(99686), StringTable.GetText(109286))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(99891), StringTable.GetText(99866))
				' Slot (115) is the last toggle and the last write of branch +4. The Select ends
				' after it.
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(99918), StringTable.GetText(100041))

			' Branch +5 matches branch +3 except for SetPageVisibility with (659); the ratio
			' ranges at (7) and (15) with texts 100339, 98355 and 110310 and constants (660) and
			' (661); the check at (11) with (662), (663) and text 98451; and the first toggle's
			' text 106110.
			Case ConstantTable2.ConstantHashValue(582) + 5
				' Branch +5 runs the same steps as branch +3, in the same order. The notes on that
				' branch about slot (135), the height chain and the two toggle runs apply here
				' unchanged.
				caption = StringTable.GetText(9938)
				itemCount = ConstantTable2.ConstantHashValue(301)
				ReDim items(0 To itemCount)
				' (659) here, against (245) in branch +3, is the first of the few differences.
				' Everything up to the ratio ranges otherwise matches branch +3.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(612), ConstantTable2.ConstantHashValue(613), state.FormatCaption(StringTable.GetText(35035), ""), ConstantTable2.ConstantHashValue(137))
				items(ConstantTable2.ConstantHashValue(614)) = state.BuildTextItem(StringTable.GetText(39630), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(615)) = state.BuildTextItem(StringTable.GetText(39849), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(215)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(39931), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(616))

				items(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetText(30461))
				items(ConstantTable2.ConstantHashValue(233)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Repeat, StringTable.GetText(37906), StringTable.GetText(37895), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(617))

				items(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetText(28878))
				items(ConstantTable2.ConstantHashValue(299)) = state.FormatRaw(StringTable.GetText(38158))
				' Ratio (7) takes texts 100339 and 98355 and last argument (660). The fourth
				' argument, (618), is kept from branch +3.
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Ratio, StringTable.GetText(100339), StringTable.GetText(98355), ConstantTable2.ConstantHashValue(618), ConstantTable2.ConstantHashValue(660))
				' Ratio (15) keeps text 36979 and fourth argument (620) but takes help text 110310
				' and last argument (661).
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Ratio, StringTable.GetText(36979), StringTable.GetText(110310), ConstantTable2.ConstantHashValue(620), ConstantTable2.ConstantHashValue(661))
				items(ConstantTable2.ConstantHashValue(42)) = state.FormatRaw(StringTable.GetText(37105))
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Rate, StringTable.GetText(64346), StringTable.GetText(64438), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(622))
				items(ConstantTable2.ConstantHashValue(43)) = state.FormatRaw(StringTable.GetText(64416))
				' The check at (11) takes (662), (663) and second text 98451. The first text
				' 64402, the (0) and the (218) are as in branch +3.
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(64402), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(662), ConstantTable2.ConstantHashValue(663), StringTable.GetText(98451), ConstantTable2.ConstantHashValue(218))
				items(ConstantTable2.ConstantHashValue(117)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Total, StringTable.GetText(62961), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(625), ConstantTable2.ConstantHashValue(626))
				items(ConstantTable2.ConstantHashValue(236)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Mean, StringTable.GetText(62958), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(625), ConstantTable2.ConstantHashValue(627))
				items(ConstantTable2.ConstantHashValue(268)) = state.FormatRaw(StringTable.GetText(56706))

				' The same height chain as branch +3 is recomputed here from the same entries, so
				' both branches get identical values for ss through mj.
				Dim ss As Integer = ConstantTable2.ConstantHashValue(147)
				Dim mm As Integer = ss + ConstantTable2.ConstantHashValue(173)
				Dim hh As Integer = mm + ConstantTable2.ConstantHashValue(206)
				Dim dd As Integer = hh + ConstantTable2.ConstantHashValue(206)
				Dim ww As Integer = dd + ConstantTable2.ConstantHashValue(146)
				Dim mj As Integer = ww + ConstantTable2.ConstantHashValue(206)
				Dim grp As Integer = ConstantTable2.ConstantHashValue(218)

				' Slot (135) is again written by two markers in turn, (628) then (629), as in
				' branch +3.
				items(ConstantTable2.ConstantHashValue(135)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(628))

				items(ConstantTable2.ConstantHashValue(12)) = state.BuildLabelWithHeight(StringTable.GetText(56829), hh)
				items(ConstantTable2.ConstantHashValue(135)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(629))

				items(ConstantTable2.ConstantHashValue(4)) = state.BuildLabelWithHeight(StringTable.GetText(57004), hh)
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(238)) = state.BuildLabelWithHeight(StringTable.GetText(57120), dd)
				items(ConstantTable2.ConstantHashValue(261)) = state.BuildLabelWithHeight(StringTable.GetText(57331), ww)
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(338)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(630))
				items(ConstantTable2.ConstantHashValue(297)) = state.FormatWithWidth("", grp, hh)

				items(ConstantTable2.ConstantHashValue(631)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(632))
				items(ConstantTable2.ConstantHashValue(262)) = state.BuildLabelWithHeight(StringTable.GetText(57004), mm)
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(49)) = state.BuildLabelWithHeight(StringTable.GetText(55607), hh)
				items(ConstantTable2.ConstantHashValue(52)) = state.BuildLabelWithHeight(StringTable.GetText(55673), dd)
				items(ConstantTable2.ConstantHashValue(271)) = state.BuildLabelWithHeight(StringTable.GetText(54973), ww)
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(630))
				items(ConstantTable2.ConstantHashValue(218)) = state.BuildLabelWithHeight(StringTable.GetText(54957), ss)
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(633)) = state.BuildLabelWithHeight(StringTable.GetText(54921), mj)
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(634)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(635))

				items(ConstantTable2.ConstantHashValue(526)) = state.BuildLabelWithHeight(StringTable.GetText(57120), mm)
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(50)) = state.BuildLabelWithHeight(StringTable.GetText(55101), hh)
				items(ConstantTable2.ConstantHashValue(53)) = state.BuildLabelWithHeight(StringTable.GetText(55077), dd)
				items(ConstantTable2.ConstantHashValue(636)) = state.BuildLabelWithHeight(StringTable.GetText(55059), ww)
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(104)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(630))
				items(ConstantTable2.ConstantHashValue(298)) = state.FormatWithWidth("", grp, hh)
				items(ConstantTable2.ConstantHashValue(173)) = state.BuildGroupMarker(ConstantTable2.ConstantHashValue(632))

				items(ConstantTable2.ConstantHashValue(527)) = state.BuildLabelWithHeight(StringTable.GetText(57331), mm)
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(61)) = state.BuildLabelWithHeight(StringTable.GetText(55158), hh)
				items(ConstantTable2.ConstantHashValue(62)) = state.BuildLabelWithHeight(StringTable.GetText(55128), dd)
				items(ConstantTable2.ConstantHashValue(208)) = state.BuildLabelWithHeight(StringTable.GetText(55189), ww)
				state.EndIndent()
				' SetSpacing with (98) and (206) follows the third group directly, as in branch
				' +3.
				state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(109)) = state.BuildSpacer()
				state.EndIndent()
				' LayoutDefault gets (0) here, the same as branch +3, and sees the same set of
				' filled slots.
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, state)
				items(ConstantTable2.ConstantHashValue(637)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				items(ConstantTable2.ConstantHashValue(301)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()

				' Titles and footers here, with texts 553, 31371, 53440 and 76230, are identical
				' to branch +3 in slot and arguments.
				items(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(147)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetText(53440), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(105)) = state.MakeTitle(StringTable.GetText(76230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetText(20003))
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel gets (638) here too, so branches +3 and +5 share every layout
				' argument.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(638), items, state, ConstantTable2.ConstantHashValue(85))
				state.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				' Footers get margins (98) and (206) after heading E, in the same order as branch
				' +3.
				state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(110)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(213)) = state.MakeFooter(StringTable.GetText(53440), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(111)) = state.MakeFooter(StringTable.GetText(76230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(16410))
				' SavePage, margins (141) and (309), five toggles, RestorePage and LayoutColumns
				' follow in the same order as branch +3.
				state.SavePage()
				state.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
				' The first toggle's text 106110 is the only toggle text that differs from branch
				' +3; its second text, 24018, is unchanged.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(106110), StringTable.GetText(24018))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(76772), StringTable.GetText(74785))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(24421), StringTable.GetText(31371))
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(22758), StringTable.GetText(553))
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(77901), StringTable.GetText(78079))
				state.RestorePage()
				' The second run's LayoutColumns values (264), (108) and (309) are the same as
				' branch +3's.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(309))
				items(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78050), StringTable.GetText(78090))
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78204), StringTable.GetText(78223))
				items(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78328), StringTable.GetText(78312))
				' Slot (115) closes branch +5 with the same texts as in branch +3.
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(78398), StringTable.GetText(78346))

			' Branch +6 has itemCount (664). It uses SetPageLayout with four arguments instead of
			' SetPageVisibility and builds four text items near the top. Titles, footers and
			' toggles are split into columns through SavePage, BackupPage, RestorePage and
			' RestoreBackup, and layout goes through LayoutPanelA with a metrics value. Branches
			' +7, +8 and +9 copy this branch with small changes, so shared structure has to be
			' kept in step across all four.
			Case ConstantTable2.ConstantHashValue(582) + 6
				caption = StringTable.GetText(9938)
				' (664) is the item count shared by branches +6 to +9. Slots such as (674), (678)
				' and (681), written only in these branches, must fit within it.
				itemCount = ConstantTable2.ConstantHashValue(664)
				ReDim items(0 To itemCount)
				' The third argument, (161), is where branch +9 passes -1. The first argument is
				' (476) only in this branch; branches +7 to +9 pass (705).
				state.SetPageLayout(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(1) <> 0)
				' Only two parts form this caption: 104883 and 105014, with one separator 2526
				' between them. Branches +7 to +9 use the same two texts.
				Dim mainCpt As String = StringTable.GetText(104883)
				Dim tiltleCpt As String = StringTable.GetText(105014)
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt
				' FormatCellRange gets (1) as its first argument in branches +6 to +9 and (0) in
				' branches +3 and +5. The caption here is a two-part join with one separator.
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(665), ConstantTable2.ConstantHashValue(666), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(137))
				' The four text items form two pairs, one with (667) and one with (155) as the
				' second argument. Each pair is split by (161) and (68) in the third argument, as
				' with the pair at slots (614) and (615) in branch +3.
				items(ConstantTable2.ConstantHashValue(147)) = state.BuildTextItem(StringTable.GetText(130673), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' The text item at (110) pairs with (147) through the shared (667), differing in
				' (68) against (161).
				items(ConstantTable2.ConstantHashValue(110)) = state.BuildTextItem(StringTable.GetText(130671), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(10)) = state.BuildTextItem(StringTable.GetText(130640), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(113)) = state.BuildTextItem(StringTable.GetText(130629), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' Text 2509 moves to slot (137) in branches +6 to +8. (137) is also the last
				' argument of the FormatCellRange call above, a separate read of the same entry.
				items(ConstantTable2.ConstantHashValue(137)) = state.FormatPlain(StringTable.GetText(2509))
				' The check at slot (6) ends with (245) here, while branches 0, +1 and +4 end it
				' with (149).
				items(ConstantTable2.ConstantHashValue(6)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(1351), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(668), ConstantTable2.ConstantHashValue(669), "", ConstantTable2.ConstantHashValue(245))
				' Texts 431 and 421 sit at slots (328) and (138) here. Slots (23) and (272) are
				' not written in branches +6 to +9.
				items(ConstantTable2.ConstantHashValue(328)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(138)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(30262), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				' Heading 30461 at (329) leads into the two check groups, which follow branch +4's
				' layout with Sample ranges.
				items(ConstantTable2.ConstantHashValue(329)) = state.FormatPlain(StringTable.GetText(30461))
				' mainCpt and tiltleCpt are reassigned for the four-part join, and userCpt and
				' prdCpt are first declared here. Text 78790 starts this join as in branch +4, but
				' the other three parts differ.
				mainCpt = StringTable.GetText(78790)
				tiltleCpt = StringTable.GetText(130801)
				Dim userCpt As String = StringTable.GetText(130766)
				Dim prdCpt As String = StringTable.GetText(130841)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt
				' The check at (518) keeps branch +4's text 68956, prefix 69113 and (264). Only
				' the joined part of its second text differs.
				items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(68956), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				' The count ranges of branch +4 become Sample ranges in branches +6 to +9. The
				' first of them moves from slot (8) to slot (499), and slot (8) takes a Positive
				' range further down.
				items(ConstantTable2.ConstantHashValue(499)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69232), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
				' Slots (13) and (14) use (670) and (671) as last arguments, where branch +4's
				' count ranges use (642) and (643).
				items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				' Percent at (17) is identical to branch +4's, with (645) and (646).
				items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))

				' Slot (519) is a Repeat range in branches +6 to +9 and a Size range in branch +4,
				' with the same texts 72869 and 28843.
				items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Repeat, StringTable.GetText(72869), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))

				items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))

				' The five-part join reuses exactly the texts of branch +4's second join, so the
				' check at (152) matches branch +4 in every argument.
				mainCpt = StringTable.GetText(70061)
				tiltleCpt = StringTable.GetText(70033)
				userCpt = StringTable.GetText(95676)
				prdCpt = StringTable.GetText(85282)
				Dim perCpt As String = StringTable.GetText(110010)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt & StringTable.GetText(2526) & perCpt
				items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(110034), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))

				' The second sample pair repeats (670) and (671), the same last arguments as slots
				' (13) and (14) above.
				items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))

				' Factor at (522), with (649) and (652), ends the second check group. The Positive
				' range at (8) follows.
				items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))

				' This Positive range at slot (8) is the only range placed between the second
				' check group and the content heading.
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(129068), StringTable.GetText(116451), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(673))
				' Heading 28878 sits at slot (303) here and introduces the value ranges rather
				' than proportion ranges.
				items(ConstantTable2.ConstantHashValue(303)) = state.FormatPlain(StringTable.GetText(28878))
				' Raw text 116648 at (191) and the Reset tool button at (674) come between the
				' heading and the value ranges.
				items(ConstantTable2.ConstantHashValue(191)) = state.FormatRaw(StringTable.GetText(116648))
				' A Reset tool button with (675) is built at slot (674) only in branches +6 to +9.
				items(ConstantTable2.ConstantHashValue(674)) = state.BuildToolButtonSimple(PASS_2025.Enums._ToolButton.Reset, ConstantTable2.ConstantHashValue(675))

				' The value ranges at (4) and (15) use (474); those at (41) and (65) use (192).
				' The raw text at (678) between them separates the two pairs.
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116720), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(676))
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116678), StringTable.GetText(114907), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(677))
				items(ConstantTable2.ConstantHashValue(678)) = state.FormatRaw(StringTable.GetText(114955))
				items(ConstantTable2.ConstantHashValue(41)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115015), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(679))
				' The value range at (65) uses help text 64438, the help text of the Rate range in
				' branches +3 and +5.
				items(ConstantTable2.ConstantHashValue(65)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115340), StringTable.GetText(64438), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(680))
				' Raw text 115466 at (681) comes directly before the check at (213).
				items(ConstantTable2.ConstantHashValue(681)) = state.FormatRaw(StringTable.GetText(115466))
				' This check at slot (213), with (682), (683), text 119114 and (238), is built the
				' same way in branches +6 to +9.
				items(ConstantTable2.ConstantHashValue(213)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(115608), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(682), ConstantTable2.ConstantHashValue(683), StringTable.GetText(119114), ConstantTable2.ConstantHashValue(238))
				' The three Positive ranges here share (185) and differ in texts and in last
				' arguments (684), (685) and (686). The Positive range at (8) above also uses
				' (185).
				items(ConstantTable2.ConstantHashValue(111)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(119174), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(684))
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(139886), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(685))
				' In this branch the range at (12) has help text 138500. Branches +7 to +9 give it
				' 119303, like the other two Positive ranges.
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(138469), StringTable.GetText(138500), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(686))
				' Slot (121) holds text 138577 here, inside the entry block, rather than the text
				' before the toggles that it holds in branches 0 to +5.
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(138577))
				' The Difference and Correlation ranges close the entry block. Both use (474), the
				' same second value as the value ranges above.
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Difference, StringTable.GetText(138640), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(688))
				' Slot (16) holds a Correlation range here, a group marker in branches +3 and +5,
				' and the spacer in branches 0, +1 and +4.
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Correlation, StringTable.GetText(138814), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(689))
				' This SetSpacing, with (98) and (206), is the first spacing call in this branch
				' and comes after every range build.
				state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(335)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(109)) = state.BuildSpacer()
				state.EndIndent()
				' In branches +6 to +9 no layout call precedes these label slots; the first layout
				' call in these branches is LayoutPanelA further down.
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				' Label C keeps slot (98), as in every branch.
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				' FormatDefault goes to slot (158) in branches +6 to +9, (471) in branches 0, +1
				' and +4, and (301) in branches +3 and +5.
				items(ConstantTable2.ConstantHashValue(158)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				' Heading C goes to slot (336). The title block opened by SavePage follows it.
				items(ConstantTable2.ConstantHashValue(336)) = state.TextHeadingC()
				' SavePage opens the two-column title block. The order is SavePage, SetMargins,
				' the first five titles, BackupPage, RestorePage, LayoutColumns, the second five
				' titles, then RestoreBackup. The footer block below follows the same order. Any
				' new title has to go on the correct side of BackupPage/RestorePage.
				state.SavePage()
				' The title block's left margin (146) and second value (206) apply only until
				' BackupPage; the second column uses the LayoutColumns values instead.
				state.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				' The first column holds titles at (34), (35), (36), (40) and (37), in that write
				' order. The first footer column repeats these texts in the same order.
				items(ConstantTable2.ConstantHashValue(34)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(35)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(36)) = state.MakeTitle(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(40)) = state.MakeTitle(StringTable.GetText(139150), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(37)) = state.MakeTitle(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' BackupPage comes after the last title of the first column and before
				' RestorePage. A title moved across this line is built after RestorePage and
				' LayoutColumns instead of under the SetMargins above.
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				' The second title column gets left (507), width (146) and margin (206). The
				' second footer column uses the same three values. The toggle columns use the
				' named colTwo and colThree values instead.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				' The second-column title texts 138215, 159496, 159595, 67374 and 159561 reappear
				' in the second footer column in the same order. 138215, 159496 and 67374 also
				' serve as first texts of the toggles at (525), (54) and (238).
				items(ConstantTable2.ConstantHashValue(39)) = state.MakeTitle(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(190)) = state.MakeTitle(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(523)) = state.MakeTitle(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(309)) = state.MakeTitle(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(38)) = state.MakeTitle(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' RestoreBackup closes the block that SavePage opened before the first title. The
				' content text at slot (81) and the command button are built after it.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(81)) = state.FormatPlain(StringTable.GetText(20003))
				' The command button is built with the same arguments as in branches 0 to +5, here
				' after RestoreBackup and before LayoutPanelA.
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' metrics is declared without an initializer and handed straight to LayoutPanelA,
				' so it starts at its type's default: Nothing for a class, every field zeroed for
				' a structure.
				Dim metrics As PanelLayoutHelper.StyleMetrics
				' LayoutPanelA runs after the titles and the command button, before the heading,
				' footers and toggles. Its first argument (690) is shared with branch +8; branch
				' +7 passes (713) and branch +9 passes (723). The last argument is again (85), the
				' slot of the first toggle.
				PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(690), metrics, items, state, ConstantTable2.ConstantHashValue(85))
				' SetPageOffset runs once, after LayoutPanelA and before the heading, so the
				' footer and toggle blocks below are all built after it.
				state.SetPageOffset(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))

				' footerMargin and marginLeft both read (206), so today they are equal, but the
				' separate names let them be changed apart. colTwoLeft, (507), equals the left
				' edge that LayoutColumns gets for the second title and footer columns.
				' colTwoWidth, (147), differs from the width (146) used there. colThreeLeft and
				' colThreeWidth are read only by the third toggle run.
				Dim footerMargin As Integer = ConstantTable2.ConstantHashValue(206)
				' buttonMargin, (339), is the second margin value of all three toggle runs. (339)
				' is also the slot of text 158248, built just before the toggle block, a separate
				' use of the same entry.
				Dim buttonMargin As Integer = ConstantTable2.ConstantHashValue(339)
				Dim marginLeft As Integer = ConstantTable2.ConstantHashValue(206)
				Dim colThreeWidth As Integer = ConstantTable2.ConstantHashValue(32)
				Dim colTwoWidth As Integer = ConstantTable2.ConstantHashValue(147)
				Dim colTwoLeft As Integer = ConstantTable2.ConstantHashValue(507)
				Dim colThreeLeft As Integer = ConstantTable2.ConstantHashValue(691)

				' Heading E at (64) is written after SetPageOffset and before the second SavePage,
				' outside both the title and footer blocks.
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				' A second SavePage opens the footer block, which repeats the order of the title
				' block: SetMargins, five footers, BackupPage, RestorePage, LayoutColumns, five
				' footers, RestoreBackup.
				state.SavePage()
				' Footers start at marginLeft; the titles above used (146) as their left margin.
				state.SetMargins(marginLeft, footerMargin)
				items(ConstantTable2.ConstantHashValue(45)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(340)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(209)) = state.MakeFooter(StringTable.GetText(139150), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' BackupPage separates the two footer columns in the same way as in the title
				' block.
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(164)) = state.MakeFooter(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' This last footer of the second column passes (1) as its second argument, where
				' every other footer and title here passes (15). Branches +7, +8 and +9 do the
				' same for their footer at slot (166).
				items(ConstantTable2.ConstantHashValue(166)) = state.MakeFooter(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' RestoreBackup closes the footer block. Text 158248 at slot (339) is built after
				' it, outside any open block.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(339)) = state.FormatPlain(StringTable.GetText(158248))
				' The third SavePage opens the toggle block, which has three runs of buttons. The
				' first is built under SetMargins(marginLeft, buttonMargin). The second comes
				' after BackupPage, RestorePage and LayoutColumns with the colTwo values. The
				' third comes after a second RestorePage and LayoutColumns with the colThree
				' values, with no second BackupPage. RestoreBackup at the end closes the whole
				' block.
				state.SavePage()
				' The toggle block starts at marginLeft like the footers, but its second margin is
				' buttonMargin rather than footerMargin.
				state.SetMargins(marginLeft, buttonMargin)
				' BuildButtonBasic takes two table values after the texts. The second is (342) for
				' most toggles and (223) for the rest, and each toggle has its own first value.
				' The first toggle goes into slot (85), the index passed last to LayoutPanelA.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(158342), StringTable.GetText(158432), ConstantTable2.ConstantHashValue(692), ConstantTable2.ConstantHashValue(342))
				' The toggles at (51) and (55) take first texts 553 and 31371, the Alpha and Power
				' texts that branches 0 to +5 use as toggle second texts.
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(553), StringTable.GetText(78773), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(31371), StringTable.GetText(158475), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
				' The toggles at (218) and (49) use (223) as their second value and first texts
				' 69257 and 67377, the texts of the Sample ranges at (13) and (14).
				items(ConstantTable2.ConstantHashValue(218)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(69257), StringTable.GetText(158573), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(49)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67377), StringTable.GetText(157396), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
				' Slot (115) closes the first run with (343) and (342). Six toggles are built
				' before BackupPage.
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(101192), StringTable.GetText(161161), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
				' This is the only BackupPage in the toggle block. The RestorePage before the
				' third run is not preceded by another one, and the single RestoreBackup at the
				' end closes the block.
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(colTwoLeft, colTwoWidth, buttonMargin)
				' The second run has six toggles, from (58) to (60), and every one passes (342) as
				' its second value.
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(161713), StringTable.GetText(160017), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160189), StringTable.GetText(160179), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
				' The toggles at (525) and (54) reuse the second-column title texts 138215 and
				' 159496 as their first texts.
				items(ConstantTable2.ConstantHashValue(525)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138215), StringTable.GetText(160365), ConstantTable2.ConstantHashValue(695), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(159496), StringTable.GetText(160468), ConstantTable2.ConstantHashValue(696), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160585), StringTable.GetText(160684), ConstantTable2.ConstantHashValue(697), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(60)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150623), StringTable.GetText(150763), ConstantTable2.ConstantHashValue(698), ConstantTable2.ConstantHashValue(342))
				' The third run starts over from RestorePage with colThreeLeft and colThreeWidth,
				' keeping the same buttonMargin as the second.
				state.RestorePage()
				state.LayoutColumns(colThreeLeft, colThreeWidth, buttonMargin)
				' The third run mixes (223) and (342): (117), (50), (238) and (527) pass (223),
				' while (261) and (236) pass (342).
				items(ConstantTable2.ConstantHashValue(117)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150826), StringTable.GetText(150830), ConstantTable2.ConstantHashValue(699), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(50)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151760), StringTable.GetText(151759), ConstantTable2.ConstantHashValue(700), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(261)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151864), StringTable.GetText(151813), ConstantTable2.ConstantHashValue(701), ConstantTable2.ConstantHashValue(342))
				' The toggles at (236) and (238) reuse texts 138963 and 67374, which the titles at
				' (36) and (309) carry.
				items(ConstantTable2.ConstantHashValue(236)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138963), StringTable.GetText(174201), ConstantTable2.ConstantHashValue(702), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(238)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67374), StringTable.GetText(174284), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(527)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(172769), StringTable.GetText(179449), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
				' RestoreBackup ends branch +6. It pairs with the single BackupPage of the toggle
				' block and comes after the third run, not the second.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
			' Branch +7 matches branch +6 except for SetPageLayout with (705); the check at slot
			' (6) with text 166309, noteCpt, (706), (707) and (708); Power help text 39931; four
			' value ranges at (4), (15), (9) and (112) with their own constants; LayoutPanelA with
			' (713); and the toggle at slot (116) built with (714) instead of (697).
			Case ConstantTable2.ConstantHashValue(582) + 7
				caption = StringTable.GetText(9938)
				itemCount = ConstantTable2.ConstantHashValue(664)
				ReDim items(0 To itemCount)
				' SetPageLayout gets (705) as its first argument in branches +7, +8 and +9; branch
				' +6 passes (476).
				state.SetPageLayout(ConstantTable2.ConstantHashValue(705), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(1) <> 0)
				' The caption parts and the text items through slot (137) are identical to branch
				' +6.
				Dim mainCpt As String = StringTable.GetText(104883)
				Dim tiltleCpt As String = StringTable.GetText(105014)
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(665), ConstantTable2.ConstantHashValue(666), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(137))
				items(ConstantTable2.ConstantHashValue(147)) = state.BuildTextItem(StringTable.GetText(130673), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(110)) = state.BuildTextItem(StringTable.GetText(130671), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(10)) = state.BuildTextItem(StringTable.GetText(130640), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(113)) = state.BuildTextItem(StringTable.GetText(130629), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(137)) = state.FormatPlain(StringTable.GetText(2509))
				' noteCpt is passed as the second text of the check at slot (6). Only branches +7
				' and +8 build this check with a note, and its last argument (708) differs from
				' the (245) of branch +6.
				Dim noteCpt As String = StringTable.GetText(167725)
				' (706) and (707) replace branch +6's (668) and (669), and first text 166309
				' replaces 1351.
				items(ConstantTable2.ConstantHashValue(6)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(166309), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(706), ConstantTable2.ConstantHashValue(707), noteCpt, ConstantTable2.ConstantHashValue(708))
				items(ConstantTable2.ConstantHashValue(328)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(138)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Power takes help text 39931 here; the rest of the call matches branch +6.
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(39931), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				items(ConstantTable2.ConstantHashValue(329)) = state.FormatPlain(StringTable.GetText(30461))
				mainCpt = StringTable.GetText(78790)
				tiltleCpt = StringTable.GetText(130801)
				Dim userCpt As String = StringTable.GetText(130766)
				Dim prdCpt As String = StringTable.GetText(130841)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt
				items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(68956), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				' The Sample, Percent, Repeat and Factor ranges through slot (522) are identical
				' to branch +6.
				items(ConstantTable2.ConstantHashValue(499)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69232), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
				items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
				items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Repeat, StringTable.GetText(72869), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
				items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
				mainCpt = StringTable.GetText(70061)
				tiltleCpt = StringTable.GetText(70033)
				userCpt = StringTable.GetText(95676)
				prdCpt = StringTable.GetText(85282)
				Dim perCpt As String = StringTable.GetText(110010)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt & StringTable.GetText(2526) & perCpt
				items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(110034), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
				items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(129068), StringTable.GetText(116451), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(673))
				' From heading 28878 to the Reset tool button, branch +7 matches branch +6.
				items(ConstantTable2.ConstantHashValue(303)) = state.FormatPlain(StringTable.GetText(28878))
				items(ConstantTable2.ConstantHashValue(191)) = state.FormatRaw(StringTable.GetText(116648))
				items(ConstantTable2.ConstantHashValue(674)) = state.BuildToolButtonSimple(PASS_2025.Enums._ToolButton.Reset, ConstantTable2.ConstantHashValue(675))
				' Texts 170709 and 116678 are each used twice. Slots (4) and (9) share text 170709
				' but differ in help text. Slots (15) and (112) share both texts. Each range has
				' its own last argument, from (709) to (712).
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(170709), StringTable.GetText(168390), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(709))
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116678), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(710))
				' Slots (9) and (112) join the value block in this branch; branch +6 writes
				' neither of them.
				items(ConstantTable2.ConstantHashValue(9)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(170709), StringTable.GetText(170798), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(711))
				items(ConstantTable2.ConstantHashValue(112)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116678), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(712))
				' Raw text 114955 at (678) follows four value ranges here, against two in branch
				' +6.
				items(ConstantTable2.ConstantHashValue(678)) = state.FormatRaw(StringTable.GetText(114955))
				' The value ranges at (41) and (65) keep branch +6's help texts and constants in
				' this branch.
				items(ConstantTable2.ConstantHashValue(41)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115015), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(679))
				items(ConstantTable2.ConstantHashValue(65)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115340), StringTable.GetText(64438), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(680))
				items(ConstantTable2.ConstantHashValue(681)) = state.FormatRaw(StringTable.GetText(115466))
				items(ConstantTable2.ConstantHashValue(213)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(115608), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(682), ConstantTable2.ConstantHashValue(683), StringTable.GetText(119114), ConstantTable2.ConstantHashValue(238))
				items(ConstantTable2.ConstantHashValue(111)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(119174), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(684))
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(139886), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(685))
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(138469), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(686))
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(138577))
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Difference, StringTable.GetText(138640), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(688))
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Correlation, StringTable.GetText(138814), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(689))
				' The spacing and label block from here through heading C matches branch +6
				' exactly.
				state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(335)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(109)) = state.BuildSpacer()
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				items(ConstantTable2.ConstantHashValue(158)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(336)) = state.TextHeadingC()
				' The title block repeats branch +6 call for call, including margins (146) and
				' (206) and the second column's LayoutColumns values.
				state.SavePage()
				state.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(34)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(35)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(36)) = state.MakeTitle(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(40)) = state.MakeTitle(StringTable.GetText(139150), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(37)) = state.MakeTitle(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(39)) = state.MakeTitle(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(190)) = state.MakeTitle(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(523)) = state.MakeTitle(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(309)) = state.MakeTitle(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(38)) = state.MakeTitle(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(81)) = state.FormatPlain(StringTable.GetText(20003))
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				Dim metrics As PanelLayoutHelper.StyleMetrics
				' LayoutPanelA gets (713) here, the only branch that passes it.
				PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(713), metrics, items, state, ConstantTable2.ConstantHashValue(85))
				' SetPageOffset takes the same three values in branches +6 to +9.
				state.SetPageOffset(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
				' The seven layout values are read from the same entries as in branch +6.
				Dim footerMargin As Integer = ConstantTable2.ConstantHashValue(206)
				Dim buttonMargin As Integer = ConstantTable2.ConstantHashValue(339)
				Dim marginLeft As Integer = ConstantTable2.ConstantHashValue(206)
				Dim colThreeWidth As Integer = ConstantTable2.ConstantHashValue(32)
				Dim colTwoWidth As Integer = ConstantTable2.ConstantHashValue(147)
				Dim colTwoLeft As Integer = ConstantTable2.ConstantHashValue(507)
				Dim colThreeLeft As Integer = ConstantTable2.ConstantHashValue(691)
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SavePage()
				state.SetMargins(marginLeft, footerMargin)
				' The footer block, from SetMargins through RestoreBackup, matches branch +6 item
				' for item, including (1) on the footer at slot (166).
				items(ConstantTable2.ConstantHashValue(45)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(340)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(209)) = state.MakeFooter(StringTable.GetText(139150), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(164)) = state.MakeFooter(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(166)) = state.MakeFooter(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(339)) = state.FormatPlain(StringTable.GetText(158248))
				' The toggle block has the same three runs as branch +6. Only the toggle at (116)
				' differs.
				state.SavePage()
				state.SetMargins(marginLeft, buttonMargin)
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(158342), StringTable.GetText(158432), ConstantTable2.ConstantHashValue(692), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(553), StringTable.GetText(78773), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(31371), StringTable.GetText(158475), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(218)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(69257), StringTable.GetText(158573), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(49)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67377), StringTable.GetText(157396), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(101192), StringTable.GetText(161161), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(colTwoLeft, colTwoWidth, buttonMargin)
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(161713), StringTable.GetText(160017), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160189), StringTable.GetText(160179), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(525)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138215), StringTable.GetText(160365), ConstantTable2.ConstantHashValue(695), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(159496), StringTable.GetText(160468), ConstantTable2.ConstantHashValue(696), ConstantTable2.ConstantHashValue(342))
				' This toggle uses (714) in branches +7 and +8, where branch +6 uses (697).
				items(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160585), StringTable.GetText(160684), ConstantTable2.ConstantHashValue(714), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(60)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150623), StringTable.GetText(150763), ConstantTable2.ConstantHashValue(698), ConstantTable2.ConstantHashValue(342))
				state.RestorePage()
				state.LayoutColumns(colThreeLeft, colThreeWidth, buttonMargin)
				items(ConstantTable2.ConstantHashValue(117)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150826), StringTable.GetText(150830), ConstantTable2.ConstantHashValue(699), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(50)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151760), StringTable.GetText(151759), ConstantTable2.ConstantHashValue(700), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(261)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151864), StringTable.GetText(151813), ConstantTable2.ConstantHashValue(701), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(236)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138963), StringTable.GetText(174201), ConstantTable2.ConstantHashValue(702), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(238)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67374), StringTable.GetText(174284), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(527)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(172769), StringTable.GetText(179449), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
				' RestoreBackup ends branch +7, as it ends branch +6.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
			' Branch +8 matches branch +7 except for the check at slot (6), which takes (715) and
			' (716), and the four value ranges, which are written in the order (9), (112), (4),
			' (15) with texts 188450 and 116678 and constants (717) to (720). LayoutPanelA gets
			' (690), as in branch +6.
			Case ConstantTable2.ConstantHashValue(582) + 8
				caption = StringTable.GetText(9938)
				itemCount = ConstantTable2.ConstantHashValue(664)
				ReDim items(0 To itemCount)
				' SetPageLayout takes (705) and the same four arguments as branch +7.
				state.SetPageLayout(ConstantTable2.ConstantHashValue(705), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(1) <> 0)
				Dim mainCpt As String = StringTable.GetText(104883)
				Dim tiltleCpt As String = StringTable.GetText(105014)
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(665), ConstantTable2.ConstantHashValue(666), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(137))
				items(ConstantTable2.ConstantHashValue(147)) = state.BuildTextItem(StringTable.GetText(130673), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(110)) = state.BuildTextItem(StringTable.GetText(130671), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(10)) = state.BuildTextItem(StringTable.GetText(130640), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(113)) = state.BuildTextItem(StringTable.GetText(130629), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(137)) = state.FormatPlain(StringTable.GetText(2509))
				Dim noteCpt As String = StringTable.GetText(167725)
				' (715) and (716) replace branch +7's (706) and (707). The first text 166309,
				' noteCpt and (708) stay.
				items(ConstantTable2.ConstantHashValue(6)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(166309), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(715), ConstantTable2.ConstantHashValue(716), noteCpt, ConstantTable2.ConstantHashValue(708))
				items(ConstantTable2.ConstantHashValue(328)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(138)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Power keeps branch +7's help text 39931.
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(39931), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				items(ConstantTable2.ConstantHashValue(329)) = state.FormatPlain(StringTable.GetText(30461))
				mainCpt = StringTable.GetText(78790)
				tiltleCpt = StringTable.GetText(130801)
				Dim userCpt As String = StringTable.GetText(130766)
				Dim prdCpt As String = StringTable.GetText(130841)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt
				' From the four-part join through the Positive range at (8), branch +8 matches
				' branch +7.
				items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(68956), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				items(ConstantTable2.ConstantHashValue(499)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69232), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
				items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
				items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Repeat, StringTable.GetText(72869), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
				items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
				mainCpt = StringTable.GetText(70061)
				tiltleCpt = StringTable.GetText(70033)
				userCpt = StringTable.GetText(95676)
				prdCpt = StringTable.GetText(85282)
				Dim perCpt As String = StringTable.GetText(110010)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt & StringTable.GetText(2526) & perCpt
				items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(110034), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
				items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(129068), StringTable.GetText(116451), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(673))
				items(ConstantTable2.ConstantHashValue(303)) = state.FormatPlain(StringTable.GetText(28878))
				items(ConstantTable2.ConstantHashValue(191)) = state.FormatRaw(StringTable.GetText(116648))
				items(ConstantTable2.ConstantHashValue(674)) = state.BuildToolButtonSimple(PASS_2025.Enums._ToolButton.Reset, ConstantTable2.ConstantHashValue(675))
				' The value ranges are written here in the order (9), (112), (4), (15). Slots (9)
				' and (4) share text 188450, and each of the four has its own help text and last
				' argument.
				items(ConstantTable2.ConstantHashValue(9)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(188450), StringTable.GetText(168390), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(717))
				' Slot (9) above takes help text 168390, which branch +7 gives slot (4). This
				' slot, (112), takes help text 114907, which branch +6 gives the range at (15).
				items(ConstantTable2.ConstantHashValue(112)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116678), StringTable.GetText(114907), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(718))
				' Slot (4) takes help text 170798, which branch +7 gives slot (9). The two slots
				' swap their help texts between branches +7 and +8.
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(188450), StringTable.GetText(170798), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(719))
				' Slot (15) takes help text 183170, which no other range in this method uses.
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116678), StringTable.GetText(183170), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(720))
				items(ConstantTable2.ConstantHashValue(678)) = state.FormatRaw(StringTable.GetText(114955))
				items(ConstantTable2.ConstantHashValue(41)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115015), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(679))
				items(ConstantTable2.ConstantHashValue(65)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115340), StringTable.GetText(64438), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(680))
				items(ConstantTable2.ConstantHashValue(681)) = state.FormatRaw(StringTable.GetText(115466))
				items(ConstantTable2.ConstantHashValue(213)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(115608), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(682), ConstantTable2.ConstantHashValue(683), StringTable.GetText(119114), ConstantTable2.ConstantHashValue(238))
				items(ConstantTable2.ConstantHashValue(111)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(119174), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(684))
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(139886), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(685))
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(138469), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(686))
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(138577))
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Difference, StringTable.GetText(138640), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(688))
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Correlation, StringTable.GetText(138814), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(689))
				state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(335)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(109)) = state.BuildSpacer()
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				items(ConstantTable2.ConstantHashValue(158)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(336)) = state.TextHeadingC()
				' The titles here match branches +6 and +7 in slot, text and margins.
				state.SavePage()
				state.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(34)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(35)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(36)) = state.MakeTitle(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(40)) = state.MakeTitle(StringTable.GetText(139150), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(37)) = state.MakeTitle(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(39)) = state.MakeTitle(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(190)) = state.MakeTitle(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(523)) = state.MakeTitle(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(309)) = state.MakeTitle(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(38)) = state.MakeTitle(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(81)) = state.FormatPlain(StringTable.GetText(20003))
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				Dim metrics As PanelLayoutHelper.StyleMetrics
				' LayoutPanelA gets (690), the first argument branch +6 uses. The items it sees
				' differ from branch +6 in the check at (6) and the value ranges.
				PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(690), metrics, items, state, ConstantTable2.ConstantHashValue(85))
				state.SetPageOffset(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
				Dim footerMargin As Integer = ConstantTable2.ConstantHashValue(206)
				Dim buttonMargin As Integer = ConstantTable2.ConstantHashValue(339)
				Dim marginLeft As Integer = ConstantTable2.ConstantHashValue(206)
				Dim colThreeWidth As Integer = ConstantTable2.ConstantHashValue(32)
				Dim colTwoWidth As Integer = ConstantTable2.ConstantHashValue(147)
				Dim colTwoLeft As Integer = ConstantTable2.ConstantHashValue(507)
				Dim colThreeLeft As Integer = ConstantTable2.ConstantHashValue(691)
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SavePage()
				state.SetMargins(marginLeft, footerMargin)
				items(ConstantTable2.ConstantHashValue(45)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(340)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(209)) = state.MakeFooter(StringTable.GetText(139150), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(164)) = state.MakeFooter(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(166)) = state.MakeFooter(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(339)) = state.FormatPlain(StringTable.GetText(158248))
				state.SavePage()
				state.SetMargins(marginLeft, buttonMargin)
				' The first toggle run matches branches +6 and +7.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(158342), StringTable.GetText(158432), ConstantTable2.ConstantHashValue(692), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(553), StringTable.GetText(78773), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(31371), StringTable.GetText(158475), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(218)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(69257), StringTable.GetText(158573), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(49)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67377), StringTable.GetText(157396), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(101192), StringTable.GetText(161161), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(colTwoLeft, colTwoWidth, buttonMargin)
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(161713), StringTable.GetText(160017), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160189), StringTable.GetText(160179), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(525)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138215), StringTable.GetText(160365), ConstantTable2.ConstantHashValue(695), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(159496), StringTable.GetText(160468), ConstantTable2.ConstantHashValue(696), ConstantTable2.ConstantHashValue(342))
				' Slot (116) is built with (714), as in branch +7.
				items(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160585), StringTable.GetText(160684), ConstantTable2.ConstantHashValue(714), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(60)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150623), StringTable.GetText(150763), ConstantTable2.ConstantHashValue(698), ConstantTable2.ConstantHashValue(342))
				state.RestorePage()
				state.LayoutColumns(colThreeLeft, colThreeWidth, buttonMargin)
				items(ConstantTable2.ConstantHashValue(117)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150826), StringTable.GetText(150830), ConstantTable2.ConstantHashValue(699), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(50)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151760), StringTable.GetText(151759), ConstantTable2.ConstantHashValue(700), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(261)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151864), StringTable.GetText(151813), ConstantTable2.ConstantHashValue(701), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(236)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138963), StringTable.GetText(174201), ConstantTable2.ConstantHashValue(702), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(238)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67374), StringTable.GetText(174284), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(527)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(172769), StringTable.GetText(179449), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
				' RestoreBackup ends branch +8.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
			' Branch +9 follows branch +8 with these changes. SetPageLayout gets -1. No item is
			' built at slots (137) and (6). There are three value ranges, and the ranges at (41)
			' and (65) carry help texts 207539 and 207553. Text 205369 is used for the title at
			' (40) and the footer at (209). Titles and footers start at left margin (203).
			' LayoutPanelA gets (723), and the second toggle run has seven buttons, with (52) and
			' (116) given their own texts.
			Case ConstantTable2.ConstantHashValue(582) + 9
				caption = StringTable.GetText(9938)
				itemCount = ConstantTable2.ConstantHashValue(664)
				ReDim items(0 To itemCount)
				' The literal -1 sits where branches +6, +7 and +8 pass (161) as the third
				' argument of SetPageLayout. It is the only argument in these SetPageLayout calls
				' not read from the table.
				state.SetPageLayout(ConstantTable2.ConstantHashValue(705), ConstantTable2.ConstantHashValue(160), -1, ConstantTable2.ConstantHashValue(1) <> 0)
				' The caption parts and FormatCellRange match branches +6 to +8.
				Dim mainCpt As String = StringTable.GetText(104883)
				Dim tiltleCpt As String = StringTable.GetText(105014)
				Dim fscv As String = mainCpt & StringTable.GetText(2526) & tiltleCpt
				items(ConstantTable2.ConstantHashValue(1)) = state.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(665), ConstantTable2.ConstantHashValue(666), state.FormatCaption(fscv, ""), ConstantTable2.ConstantHashValue(137))
				items(ConstantTable2.ConstantHashValue(147)) = state.BuildTextItem(StringTable.GetText(130673), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(110)) = state.BuildTextItem(StringTable.GetText(130671), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				items(ConstantTable2.ConstantHashValue(10)) = state.BuildTextItem(StringTable.GetText(130640), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' No FormatPlain with text 2509 at (137) and no check at (6) follow the text items
				' in this branch, so both slots stay Nothing.
				items(ConstantTable2.ConstantHashValue(113)) = state.BuildTextItem(StringTable.GetText(130629), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' Texts 431 and 421 follow the text items directly, at slots (328) and (138).
				items(ConstantTable2.ConstantHashValue(328)) = state.FormatPlain(StringTable.GetText(431))
				items(ConstantTable2.ConstantHashValue(138)) = state.FormatPlain(StringTable.GetText(421))
				items(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Alpha, StringTable.GetText(553), StringTable.GetText(26299), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Power returns to help text 30262 here, as in branches 0, +1, +4 and +6.
				items(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Power, StringTable.GetText(31371), StringTable.GetText(30262), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				items(ConstantTable2.ConstantHashValue(329)) = state.FormatPlain(StringTable.GetText(30461))
				mainCpt = StringTable.GetText(78790)
				tiltleCpt = StringTable.GetText(130801)
				Dim userCpt As String = StringTable.GetText(130766)
				Dim prdCpt As String = StringTable.GetText(130841)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt
				items(ConstantTable2.ConstantHashValue(518)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(68956), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				items(ConstantTable2.ConstantHashValue(499)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69232), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
				items(ConstantTable2.ConstantHashValue(13)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(17)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
				items(ConstantTable2.ConstantHashValue(519)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Repeat, StringTable.GetText(72869), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
				items(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
				mainCpt = StringTable.GetText(70061)
				tiltleCpt = StringTable.GetText(70033)
				userCpt = StringTable.GetText(95676)
				prdCpt = StringTable.GetText(85282)
				Dim perCpt As String = StringTable.GetText(110010)
				fscv = mainCpt & StringTable.GetText(2526) & tiltleCpt & StringTable.GetText(2526) & userCpt & StringTable.GetText(2526) & prdCpt & StringTable.GetText(2526) & perCpt
				items(ConstantTable2.ConstantHashValue(152)) = state.BuildFullButtonSize(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(110034), StringTable.GetText(69113) & fscv, ConstantTable2.ConstantHashValue(264))
				items(ConstantTable2.ConstantHashValue(398)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(69257), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
				items(ConstantTable2.ConstantHashValue(520)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Sample, StringTable.GetText(67377), StringTable.GetText(28843), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
				items(ConstantTable2.ConstantHashValue(521)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Percent, StringTable.GetText(67374), StringTable.GetText(72732), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
				items(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Factor, StringTable.GetText(73123), StringTable.GetText(56486), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
				items(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(129068), StringTable.GetText(116451), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(673))
				items(ConstantTable2.ConstantHashValue(303)) = state.FormatPlain(StringTable.GetText(28878))
				items(ConstantTable2.ConstantHashValue(191)) = state.FormatRaw(StringTable.GetText(116648))
				items(ConstantTable2.ConstantHashValue(674)) = state.BuildToolButtonSimple(PASS_2025.Enums._ToolButton.Reset, ConstantTable2.ConstantHashValue(675))
				' Only three value ranges in this branch. Slot (15) reuses (710), the last
				' argument that branch +7 gives the same slot.
				items(ConstantTable2.ConstantHashValue(9)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(208746), StringTable.GetText(170798), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(721))
				' Slot (4) uses first text 207109 and help text 168390. The help text matches
				' branch +7's range at slot (4).
				items(ConstantTable2.ConstantHashValue(4)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(207109), StringTable.GetText(168390), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(722))
				items(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(116678), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(710))
				items(ConstantTable2.ConstantHashValue(678)) = state.FormatRaw(StringTable.GetText(114955))
				' The help texts 207539 and 207553 on slots (41) and (65) replace the 116701 and
				' 64438 used for these two slots in branches +6 to +8.
				items(ConstantTable2.ConstantHashValue(41)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115015), StringTable.GetText(207539), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(679))
				items(ConstantTable2.ConstantHashValue(65)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Value, StringTable.GetText(115340), StringTable.GetText(207553), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(680))
				items(ConstantTable2.ConstantHashValue(681)) = state.FormatRaw(StringTable.GetText(115466))
				items(ConstantTable2.ConstantHashValue(213)) = state.BuildTypedButtonHeight(PASS_2025.Enums._ButtonType.Check, StringTable.GetText(115608), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(682), ConstantTable2.ConstantHashValue(683), StringTable.GetText(119114), ConstantTable2.ConstantHashValue(238))
				items(ConstantTable2.ConstantHashValue(111)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(119174), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(684))
				items(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(139886), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(685))
				items(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Positive, StringTable.GetText(138469), StringTable.GetText(119303), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(686))
				items(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetText(138577))
				items(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Difference, StringTable.GetText(138640), StringTable.GetText(19739), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(688))
				items(ConstantTable2.ConstantHashValue(16)) = state.BuildRangeButton(PASS_2025.Enums._RangeType.Correlation, StringTable.GetText(138814), StringTable.GetText(116701), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(689))
				' The spacing and label block up to heading C matches branches +6 to +8.
				state.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(335)) = state.FormatPlain(StringTable.GetText(19879))
				items(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetText(19846), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				items(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
				state.BeginIndent()
				items(ConstantTable2.ConstantHashValue(109)) = state.BuildSpacer()
				state.EndIndent()
				items(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				items(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
				items(ConstantTable2.ConstantHashValue(158)) = state.FormatDefault()
				items(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				items(ConstantTable2.ConstantHashValue(336)) = state.TextHeadingC()
				state.SavePage()
				' Titles start at left margin (203) in this branch, where branches +6 to +8 use
				' (146).
				state.SetMargins(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(34)) = state.MakeTitle(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(35)) = state.MakeTitle(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(36)) = state.MakeTitle(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Text 205369 is used for both the title at (40) and the footer at (209) in this
				' branch, where branches +6 to +8 use 139150.
				items(ConstantTable2.ConstantHashValue(40)) = state.MakeTitle(StringTable.GetText(205369), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(37)) = state.MakeTitle(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				' The second column uses the same LayoutColumns values as branches +6 to +8; only
				' the first column's margin differs.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(39)) = state.MakeTitle(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(190)) = state.MakeTitle(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(523)) = state.MakeTitle(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(309)) = state.MakeTitle(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(38)) = state.MakeTitle(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' RestoreBackup closes the title block. The command button and LayoutPanelA follow
				' as in branch +6.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(81)) = state.FormatPlain(StringTable.GetText(20003))
				items(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(PASS_2025.Enums._ButtonType.Command, StringTable.GetText(19989), StringTable.GetText(19404), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				Dim metrics As PanelLayoutHelper.StyleMetrics
				' LayoutPanelA gets (723), used only in this branch.
				PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(723), metrics, items, state, ConstantTable2.ConstantHashValue(85))
				' SetPageOffset and the layout values below match branches +6 to +8.
				state.SetPageOffset(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
				Dim footerMargin As Integer = ConstantTable2.ConstantHashValue(206)
				Dim buttonMargin As Integer = ConstantTable2.ConstantHashValue(339)
				Dim marginLeft As Integer = ConstantTable2.ConstantHashValue(206)
				Dim colThreeWidth As Integer = ConstantTable2.ConstantHashValue(32)
				Dim colTwoWidth As Integer = ConstantTable2.ConstantHashValue(147)
				Dim colTwoLeft As Integer = ConstantTable2.ConstantHashValue(507)
				Dim colThreeLeft As Integer = ConstantTable2.ConstantHashValue(691)
				items(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SavePage()
				' Footers take (203) directly rather than marginLeft, so marginLeft is read only
				' by the toggle block in this branch.
				state.SetMargins(ConstantTable2.ConstantHashValue(203), footerMargin)
				' Every footer here is built under left margin (203), the same value the titles
				' use.
				items(ConstantTable2.ConstantHashValue(45)) = state.MakeFooter(StringTable.GetText(553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(340)) = state.MakeFooter(StringTable.GetText(31371), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetText(138963), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(209)) = state.MakeFooter(StringTable.GetText(205369), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetText(137285), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
				items(ConstantTable2.ConstantHashValue(164)) = state.MakeFooter(StringTable.GetText(138215), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetText(159496), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetText(159595), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetText(67374), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				items(ConstantTable2.ConstantHashValue(166)) = state.MakeFooter(StringTable.GetText(159561), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				items(ConstantTable2.ConstantHashValue(339)) = state.FormatPlain(StringTable.GetText(158248))
				state.SavePage()
				' marginLeft, (206), is read here, so the toggle block starts at (206) while the
				' titles and footers in this branch start at (203).
				state.SetMargins(marginLeft, buttonMargin)
				' The toggles in the first run match branch +6 in slot, texts and both values.
				items(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(158342), StringTable.GetText(158432), ConstantTable2.ConstantHashValue(692), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(553), StringTable.GetText(78773), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(31371), StringTable.GetText(158475), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(218)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(69257), StringTable.GetText(158573), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(49)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67377), StringTable.GetText(157396), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(101192), StringTable.GetText(161161), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(colTwoLeft, colTwoWidth, buttonMargin)
				' The second run starts with the same four toggles as branches +6 to +8, before
				' the two that differ.
				items(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(161713), StringTable.GetText(160017), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(160189), StringTable.GetText(160179), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(525)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138215), StringTable.GetText(160365), ConstantTable2.ConstantHashValue(695), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(159496), StringTable.GetText(160468), ConstantTable2.ConstantHashValue(696), ConstantTable2.ConstantHashValue(342))
				' The second toggle run has seven buttons here and six in branches +6 to +8. Slot
				' (52), with (724), is built only in this branch, and slot (116) gets texts 211459
				' and 211583 with (725).
				items(ConstantTable2.ConstantHashValue(52)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(211335), StringTable.GetText(211514), ConstantTable2.ConstantHashValue(724), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(211459), StringTable.GetText(211583), ConstantTable2.ConstantHashValue(725), ConstantTable2.ConstantHashValue(342))
				' Slot (60) keeps branch +6's texts and (698) and closes the seven-toggle second
				' run.
				items(ConstantTable2.ConstantHashValue(60)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150623), StringTable.GetText(150763), ConstantTable2.ConstantHashValue(698), ConstantTable2.ConstantHashValue(342))
				' The third run is identical to branches +6 to +8.
				state.RestorePage()
				state.LayoutColumns(colThreeLeft, colThreeWidth, buttonMargin)
				items(ConstantTable2.ConstantHashValue(117)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(150826), StringTable.GetText(150830), ConstantTable2.ConstantHashValue(699), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(50)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151760), StringTable.GetText(151759), ConstantTable2.ConstantHashValue(700), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(261)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(151864), StringTable.GetText(151813), ConstantTable2.ConstantHashValue(701), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(236)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(138963), StringTable.GetText(174201), ConstantTable2.ConstantHashValue(702), ConstantTable2.ConstantHashValue(342))
				items(ConstantTable2.ConstantHashValue(238)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(67374), StringTable.GetText(174284), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
				items(ConstantTable2.ConstantHashValue(527)) = state.BuildButtonBasic(PASS_2025.Enums._ButtonType.Toggle, StringTable.GetText(172769), StringTable.GetText(179449), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
				' RestoreBackup is the last call of branch +9 and the last statement any branch
				' runs before End Select.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
		End Select
	End Sub
End Module
