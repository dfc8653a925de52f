' Fills a string array with the layout entries of one tab, using one of ten fixed recipes chosen
' by intIndex. BuildLayoutEntries is the only member. It compares intIndex with one table constant
' and then switches on its offset from another. Each branch sets the tab name and slot count,
' reallocates the array and fills slots with strings returned by a shared PanelState object. Calls
' that change that object's state, and the hand-off of the half-filled array to
' PanelLayoutHelper.LayoutPanel, sit between builder calls in a fixed order. Option Strict Off
' allows implicit narrowing and late binding, so argument type mismatches surface only at run
' time.
Option Strict Off
Option Explicit On

Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Friend keeps the module inside its own assembly, and because it is a Module its member is shared
''' and can be called there without qualification. It declares no fields, so each call works only
''' from its arguments and the state clsOrienter already carries. Results leave only through the
''' ByRef parameters and through the changes made to clsOrienter along the way.
''' </summary>
Friend Module LayoutFactory

	''' <summary>
	''' intIndex is only read. strTabName, intOrdCount and stpOrdinances are written and returned
	''' through ByRef, and their incoming values matter only when no branch matches, in which case
	''' all three come back untouched. clsOrienter is also ByRef: if PanelState is a structure, that
	''' is what lets the changes from SetMargins, SavePage, NewPanel and the other calls reach the
	''' caller's copy, and if it is a class they reach it either way. If clsOrienter is Nothing and
	''' PanelState is a class, the first member call in any branch raises NullReferenceException.
	''' </summary>
	Public Sub BuildLayoutEntries(ByRef intIndex As Integer, ByRef strTabName As String, ByRef intOrdCount As Integer, ByRef stpOrdinances() As String, ByRef clsOrienter As PanelLayoutHelper.PanelState)

		' The Else branch runs whenever intIndex equals ConstantHashValue(1534). This test is made
		' before the Select, so it takes precedence even if that table value also equals
		' ConstantHashValue(3977) plus one of the case offsets. Every other intIndex falls through
		' to the offset switch below, including values that match no case at all.
		If intIndex <> ConstantHashValue(1534) Then
			' Cases are keyed on the offset of intIndex from ConstantHashValue(3977), so branches
			' exist for offsets 0 and 8 through 15. For example, if intIndex equals
			' ConstantHashValue(3977) + 9, the offset is 9 and the Case 9 block runs. An offset of
			' 3, or of 16, matches no case and nothing runs: the array, count and tab name keep
			' the caller's values and clsOrienter is not touched. The case values are distinct, so
			' the order in which they are written here, with Case 8 after Case 13, does not change
			' which block runs.
			Select Case intIndex - ConstantHashValue(3977)
				' Offset 0 builds nearly the same page as the Else branch. It shares with it the
				' SetPageVisibility argument, the first-slot field key, the SetXYTab and
				' SetMargins arguments and the LayoutPanel argument. It differs in four ways: the
				' last arguments of the range buttons in slots 17 and 2, an extra range button in
				' slot 6, an extra button in slot 238, and key 1709483 instead of 1715707 for the
				' title in slot 213 and the footer in slot 114.
				Case 0
					' Every branch assigns this same key, so the tab name never depends on
					' intIndex. What varies between branches is only the slot contents and the
					' layout arguments below.
					strTabName = GetString(1702436)
					' This count becomes the array's upper bound. Offsets 11, 12 and 13 use
					' ConstantHashValue(353), and every other branch uses ConstantHashValue(158).
					' Each branch later writes FormatDefault into the slot with exactly this
					' index, so that entry always sits in the last slot. If the count changes,
					' that FormatDefault index has to change with it, and every index written in
					' the branch must still fit within the new bound.
					intOrdCount = ConstantHashValue(158)
					' ReDim without Preserve discards whatever array the caller passed and creates
					' a new one whose slots are all Nothing, with indices 0 through intOrdCount; a
					' bound of 10, for instance, gives 11 slots. A slot the branch never assigns
					' stays Nothing in the returned array. An index below that exceeds the bound
					' throws IndexOutOfRangeException, leaving the array partly filled and
					' clsOrienter partly changed, because nothing here catches or undoes the
					' earlier calls.
					ReDim stpOrdinances(intOrdCount)
					' The third argument is a Boolean computed at run time by comparing a table
					' value with zero; it is not a literal. Only offset 0 and the Else branch pass
					' ConstantHashValue(953) as the first argument; every other branch passes
					' ConstantHashValue(476). This call comes before any entry is built, so every
					' builder call in the branch runs after it.
					clsOrienter.SetPageVisibility(ConstantHashValue(953), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' The first slot is built from the value clsOrienter.GetFieldValue gives for
					' key 1702475, called with an empty second argument. The value is read after
					' SetPageVisibility and before any other builder call. Both the key and the
					' second argument, ConstantHashValue(3978), vary by branch. Offset 0 shares
					' both with the Else branch, offsets 14 and 15 share both with each other, and
					' offset 8 shares only the key with those two.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3978), clsOrienter.GetFieldValue(GetString(1702475), ""), ConstantHashValue(1290))
					' The FieldCB entries in slots 164 and 166 are built with identical arguments
					' in all ten branches. The two entries differ from each other only in their
					' key and third argument.
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					' Slots 23, 35 and 36 get FormatPlain text from the same three keys in every
					' branch, so these three entries do not change anywhere in the switch.
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					' CType to Enums._RangeType converts the table value without checking that it
					' names a defined member, so an undefined value passes through unchanged. The
					' range buttons in slots 25 and 24 are the same in all branches. Their caption
					' keys, 1702848 and 1689779, reappear later as the first two titles, the first
					' two footers and the first two BuildButtonBasic entries, so a change to one
					' caption key has to be carried to all four places to keep them equal.
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					' From here to slot 12 the branch alternates a FormatRaw entry with a range
					' button: raw 39 then range 7, raw 37 then range 14 plus the indexed button in
					' slot 236, and raw 34 then range 12. Other branches keep this shape but
					' change which slot receives which raw key. Raw keys therefore cannot be
					' matched across branches by slot number alone.
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1695430))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695499), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1471))
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1695603))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695645), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1473))
					' The indexed variant takes two more arguments than BuildRangeButton: here,
					' the string for key 1693786 and ConstantHashValue(0). Offsets 0, 9 and 12 and
					' the Else branch pass RangeType ConstantHashValue(386) with exactly these
					' keys. Offsets 10 and 13 pass (743) with extra key 1710892. Offsets 8, 11, 14
					' and 15 pass (3197) with extra key 1704965, each group with its own captions.
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetString(1695684), GetString(1693724), ConstantHashValue(829), ConstantHashValue(1278), GetString(1693786), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1693788))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1511))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					' Slot 191 is a tool button of type ConstantHashValue(8) in seven branches;
					' offsets 11, 12 and 13 cast ConstantHashValue(12) instead. As with the range
					' types, CType to Enums._ToolButton does not check the value against the
					' enum's members.
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
					' Here the range button in slot 17 and the typed button in slot 135 use
					' different caption keys, 1694129 and 1692359; in offsets 8, 9 and 10 both use
					' key 1728671. The last argument of slot 17 is ConstantHashValue(1267) here
					' and in offset 15, (1253) in offset 14 and the Else branch, and (1343) in
					' offsets 8, 9 and 10.
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1694129), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1267))
					' The typed button's sixth argument is an empty string literal here and in
					' every branch except offsets 11 to 13. Those three build their typed button
					' in slot 9 instead and pass a value read from clsOrienter in this position.
					' Its last argument, ConstantHashValue(420), is the same table entry that
					' offsets 11 to 13 use as a footer slot index.
					stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1692359), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1451))
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1692569), GetString(1692666), ConstantHashValue(187), ConstantHashValue(1419))
					' Only offsets 0 and 15 write this RangeType (104) button into slot 6. Offsets
					' 8, 9, 11 and 12 fill slot 6 with a different range button. Offsets 10, 13
					' and 14 and the Else branch never assign slot 6, so it stays Nothing there.
					stpOrdinances(ConstantHashValue(6)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(104), Enums._RangeType), GetString(1709254), GetString(1692666), ConstantHashValue(194), ConstantHashValue(1425))
					' The first argument of this SetXYTab, ConstantHashValue(199), is the same
					' value later passed as the first argument of both SetMargins calls in this
					' branch. Offsets 8, 9, 10, 14 and 15 follow the same pattern with
					' ConstantHashValue(141). Offsets 11 to 13 do not: their margins take (212)
					' and then (146) whatever value their SetXYTab receives.
					' ConstantHashValue(206), the second argument, is shared by every branch.
					clsOrienter.SetXYTab(ConstantHashValue(199), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					' The label in slot 30 is built for ConstantHashValue(16), which is also the
					' index of the GetDept slot filled next. The label and that entry are
					' therefore tied through one table value, and changing that entry moves the
					' slot and changes the label argument together. Every branch keeps this
					' pairing.
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					' NewPanel and EndPanel enclose only the GetDept call, so the GetDept entry is
					' the only one in this group produced between those two calls. The same three
					' lines appear in the same position in every branch.
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					' The labels in slots 208 and 209, the FormatDefault slot, label 27 and
					' heading 105 are built in this order in all branches, just before the titles.
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					' FormatDefault goes to index ConstantHashValue(158), the same expression used
					' for intOrdCount, so it lands in the array's last slot. Offsets 11 to 13
					' write it at ConstantHashValue(353) to match their own count.
					stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					' All titles share the arguments ConstantHashValue(15), (210) and (211) plus
					' three ConstantHashValue(0) values, and differ only in caption key and slot.
					' In this branch the footers built after SavePage use the same eight keys in
					' the same order, with (219) in place of (211). Title and footer keys
					' therefore line up one to one, and editing only one side breaks that match.
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Title 213 uses key 1709483 only in offsets 0 and 15. The Else branch and
					' offset 14 use 1715707, offsets 8, 9, 11, 12 and 13 use 1720731, and offset
					' 10 uses 1721309.
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1709483), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					' The spaced button in slot 48 is built the same way in every branch, with an
					' empty string as its third argument. Its last argument,
					' ConstantHashValue(141), is the value that offsets 8, 9, 10, 14 and 15 also
					' pass to SetXYTab and SetMargins.
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel receives the array once every slot up to the titles and slot 48
					' is filled, and before any footer or BuildButtonBasic entry is written. Any
					' slot it reads must therefore be assigned above this line; an assignment
					' moved below it is not in the array when the call runs. Its first argument,
					' ConstantHashValue(3979), is shared only with the Else branch. Every branch
					' passes ConstantHashValue(85) last, which is also the slot index of one of
					' the BuildButtonBasic entries.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3979), stpOrdinances, clsOrienter, ConstantHashValue(85))
					' Every branch makes this same SetXYTab call and then builds TextHeadingE into
					' slot 64, the last step before the footer section.
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					' SavePage comes before the footer margins, and a second SavePage comes before
					' the button margins. In this branch only one RestorePage follows, placed
					' between the two groups of buttons. Offsets 11 to 13 instead give each
					' SavePage its own RestorePage.
					clsOrienter.SavePage()
					' The footer margins reuse ConstantHashValue(199), this branch's SetXYTab
					' value, together with ConstantHashValue(206), which is also the second
					' argument of the first SetXYTab.
					clsOrienter.SetMargins(ConstantHashValue(199), ConstantHashValue(206))
					' The footers reuse the title caption keys in title order, slot by slot: 65 to
					' 41, 120 to 21, 147 to 118, 110 to 108, 98 to 45, 340 to 212, 220 to 47 and
					' 213 to 114. Table entry 212 is an array index here and, in offsets 11 to 13,
					' a margin and column argument as well.
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1709483), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Slot 121 gets FormatPlain text from key 1718215 in every branch, and closes
					' the footer section just before the second SavePage.
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					' The button section keeps the first margin argument of the footer section but
					' switches the second from ConstantHashValue(206) to ConstantHashValue(309).
					' (309) is also the third argument LayoutColumns receives below.
					clsOrienter.SetMargins(ConstantHashValue(199), ConstantHashValue(309))
					' Every BuildButtonBasic entry in every branch uses ButtonType
					' ConstantHashValue(7) and the same last argument, ConstantHashValue(223);
					' entries differ only in caption key, second key and fourth argument. Slots
					' 117 and 11 carry the captions of range buttons 25 and 24 in every branch.
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
					' The slot 57 button reuses key 1715379, the caption of title 110 and footer
					' 108. Further down, slot 51 reuses 1715587, the key of title 220 and footer
					' 47. A caption edit to either entry has to be matched in those places.
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715707), GetString(1704969), ConstantHashValue(3703), ConstantHashValue(223))
					' RestorePage comes after five buttons and before LayoutColumns, and the
					' remaining buttons are built after both calls. Moving a button across these
					' two lines therefore changes the clsOrienter state it is built under.
					clsOrienter.RestorePage()
					' LayoutColumns gets ConstantHashValue(136), (147) and (309) here and in every
					' other branch except offsets 11 to 13. Those three first call it with (306,
					' 212, 206), then again with (136, 147, 309) in offsets 12 and 13 and with
					' (136, 108, 309) in offset 11. Table entry 147 is also a title slot index, so
					' editing that entry moves a title as well.
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					' Only offsets 0 and 15 put this key 1708345 button in slot 238. Offsets 8, 9,
					' 11, 12 and 13 put a key 1727604 button there. Offsets 10 and 14 and the Else
					' branch never write slot 238, so it stays Nothing in those pages.
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1708345), GetString(1708444), ConstantHashValue(3976), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1704972), GetString(1704965), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1705068), GetString(1693724), ConstantHashValue(3980), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710715), GetString(1710812), ConstantHashValue(3981), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					' Slot 56 is the last entry written in every branch, and it always uses keys
					' 1710894 and 1710942 with ConstantHashValue(875).
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 9 starts like offset 0 but passes ConstantHashValue(476) to
				' SetPageVisibility, reads field key 1729915 for the first slot and writes raw
				' keys 1730315, 1730483 and 1728547 into slots 39, 37 and 34. Its range buttons 17
				' and 2 end in (1343) and (1431). It adds a plain label in slot 22, and its slot
				' 238 button belongs to the group built before RestorePage.
				Case 9
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(158)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' The first slot pairs field key 1729915 with ConstantHashValue(3759); no
					' other branch uses either value here.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3759), clsOrienter.GetFieldValue(GetString(1729915), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					' The raw keys in slots 39, 37 and 34 are the same ones offset 12 uses in the
					' same slots. Offsets 10 and 13 use the same keys but swap the first two
					' slots.
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1730315))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695499), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1471))
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1730483))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695645), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1473))
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetString(1695684), GetString(1693724), ConstantHashValue(829), ConstantHashValue(1278), GetString(1693786), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1728547))
					' Range button 12 ends in ConstantHashValue(1435) here, as in offsets 8, 11
					' and 12. Offsets 0, 14 and 15 and the Else branch use (1511), and offsets 10
					' and 13 build slot 12 from other keys with (1471).
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1435))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
					' Here the range button in slot 17 and the typed button in slot 135 both take
					' caption key 1728671, so the string for that one key labels both entries.
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1728671), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1343))
					stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1728671), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1431))
					' Slots 8 and 6 are both RangeType ConstantHashValue(111) buttons with fourth
					' argument (187). Offsets 8 and 12 build the same pair with the same keys, and
					' offset 11 builds it with RangeType (114).
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728947), GetString(1729001), ConstantHashValue(187), ConstantHashValue(3708))
					stpOrdinances(ConstantHashValue(6)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728971), GetString(1729063), ConstantHashValue(187), ConstantHashValue(1461))
					' Only offsets 8, 9, 11 and 12 write the plain label in slot 22, always from
					' key 1729045; in every other branch slot 22 stays Nothing.
					stpOrdinances(ConstantHashValue(22)) = clsOrienter.BuildLabelPlain(GetString(1729045))
					' This SetXYTab uses ConstantHashValue(141) where offset 0 uses (199). The
					' same (141) appears again in both SetMargins calls of this branch and as the
					' last argument of the slot 48 button.
					clsOrienter.SetXYTab(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1706822), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Titles 98, 340 and 213 take keys 1704972, 1720684 and 1720731 here. Footers
					' 45 and 212 repeat the first two, but footer 114 takes key 1721120 rather
					' than the title's 1720731. Offsets 8, 11, 12 and 13 pair these two keys in
					' the same way.
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1720684), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1720731), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel gets ConstantHashValue(3982), a first argument no other branch
					' uses. Every branch except offset 0 and the Else branch passes its own value
					' here.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3982), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1706822), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1720684), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1721120), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
					' In this branch the group before RestorePage has six entries. It ends with
					' slot 233, keys 1721309 and 1727491, and slot 238, keys 1727604 and 1727599;
					' offset 8 builds the same two in the same position.
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1721309), GetString(1727491), ConstantHashValue(3703), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1727604), GetString(1727599), ConstantHashValue(3710), ConstantHashValue(223))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					' The five buttons after LayoutColumns, slots 115, 54, 55, 51 and 56, use
					' exactly the keys and fourth arguments that offset 0 and the Else branch use
					' for those slots.
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1704972), GetString(1704965), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1705068), GetString(1693724), ConstantHashValue(3980), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710715), GetString(1710812), ConstantHashValue(3981), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 10 writes nothing to slots 6, 22 or 238 and uses RangeType (743) for the
				' indexed button in slot 236. Its second group of buttons is its own: slots 54,
				' 115, 51 and 55 carry fourth arguments (3984), (3713), (3985) and (3986) with
				' keys that offset 13 repeats exactly.
				Case 10
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(158)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' Field key 1727796 and ConstantHashValue(3983) feed the first slot; both
					' appear only in this branch.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3983), clsOrienter.GetFieldValue(GetString(1727796), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					' Slot 37 takes raw key 1730315 and slot 39 takes 1730483, the reverse of
					' offsets 9 and 12. The range button after each raw entry also changes slot:
					' slot 12 follows raw 37 here, and slot 7 follows raw 39. Offset 13 copies
					' this whole run, from slot 37 to the indexed button.
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1730315))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695499), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1471))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1730483))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728079), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1430))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1728547))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728324), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1478))
					' The indexed button uses RangeType (743), caption keys 1726631 and 1726689,
					' fifth argument (1476) and extra key 1710892, the same as in offset 13.
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(743), Enums._RangeType), GetString(1726631), GetString(1726689), ConstantHashValue(829), ConstantHashValue(1476), GetString(1710892), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1728671), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1343))
					stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1728671), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1431))
					' Slot 8 ends in ConstantHashValue(1487), a value no other branch passes to
					' this button. No slot 6 or 22 entry follows, so the branch goes straight from
					' slot 8 to SetXYTab.
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728947), GetString(1729001), ConstantHashValue(187), ConstantHashValue(1487))
					clsOrienter.SetXYTab(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1706822), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Titles 220 and 213 take keys 1725577 and 1721309. Offset 13 also uses
					' 1725577 for slot 220, and 1721309 is also the caption key of this branch's
					' slot 233 button.
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1725577), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1721309), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel's first argument here is ConstantHashValue(966), which no other
					' branch uses.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(966), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1706822), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1725577), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Footer 114 takes key 1727491. That differs from the title 213 key but
					' matches the second key of the slot 233 button built later in this branch.
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1727491), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
					' RestorePage follows this button at once. Unlike offset 9, this branch builds
					' no slot 238 entry before or after it.
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1721309), GetString(1727491), ConstantHashValue(3703), ConstantHashValue(223))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					' The second group starts with slot 54 keyed 1704972 and 1704965, the keys
					' offset 0 uses for slot 115. Slot 115 here takes 1715598 and 1693786 instead,
					' with the same fourth argument, (3713).
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1704972), GetString(1704965), ConstantHashValue(3984), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715598), GetString(1693786), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1725290), GetString(1726689), ConstantHashValue(3985), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1747999), GetString(1748279), ConstantHashValue(3986), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offsets 11, 12 and 13 form a larger family. They size the array with
				' ConstantHashValue(353) and build a typed button in slot 9 followed by four range
				' and full-size pairs, and they leave slot 135 empty. They add titles in slots 109
				' and 111, split both the footers and the buttons around an extra RestorePage and
				' LayoutColumns pair, and add buttons in slots 58, 59 and 60. Offset 11 opens its
				' raw and range run with the same keys as offset 8.
				Case 11
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(353)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' The first slot uses field key 1737395 and ConstantHashValue(969), both used
					' only by offset 11.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(969), clsOrienter.GetFieldValue(GetString(1737395), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					' Raw 37 with key 1747172, range 14 ending in (1427) and the RangeType (3197)
					' indexed button repeat offset 8 exactly. The raw 39 and raw 34 runs that
					' follow, through slot 12, match offset 8 as well.
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1747172))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1747233), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1427))
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(3197), Enums._RangeType), GetString(1747376), GetString(1747070), ConstantHashValue(829), ConstantHashValue(1429), GetString(1704965), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1730483))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728079), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1430))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1728547))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1435))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					' The tool button type becomes ConstantHashValue(12) in this family, and
					' nothing is built in slot 135 afterwards, so that slot stays Nothing.
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
					' The four parts are fetched separately and joined with & before a single
					' lookup, so GetFieldValue receives one concatenated key. These locals are
					' declared inside the Case block, which has its own scope in Visual Basic, so
					' offsets 12 and 13 can declare the same names without conflict.
					Dim strPart1 As String = GetString(1747955)
					Dim strPart2 As String = GetString(1752378)
					Dim strPart3 As String = GetString(1751118)
					Dim strPart4 As String = GetString(1751207)
					' strLookup holds the value GetFieldValue gives for the joined key, called
					' with an empty second argument. It is read once and used only as the sixth
					' argument of the typed button in slot 9.
					Dim strLookup As String = clsOrienter.GetFieldValue(strPart1 & strPart2 & strPart3 & strPart4, "")
					' Compared with the slot 135 typed button of other branches, this one sits in
					' slot 9. It passes ConstantHashValue(0) rather than (1) as its third
					' argument, (3970) and (1374) in place of (868) and (869), strLookup in place
					' of an empty string, and (173) as its last argument.
					stpOrdinances(ConstantHashValue(9)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1736952), ConstantHashValue(0), ConstantHashValue(3970), ConstantHashValue(1374), strLookup, ConstantHashValue(173))
					' Four times in a row, a range button is followed by a BuildFullButtonSize
					' entry and then by EndPanel. Each full-size entry's second key is its range
					' button's caption key, here 1736965, and every full-size entry ends in
					' ConstantHashValue(173). A caption change to one of these range buttons has
					' to be repeated in its full-size partner to keep them equal.
					stpOrdinances(ConstantHashValue(15)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1736965), GetString(1737057), ConstantHashValue(803), ConstantHashValue(1109))
					stpOrdinances(ConstantHashValue(306)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1737107), GetString(1736965), ConstantHashValue(173))
					clsOrienter.EndPanel()
					' The second pair uses RangeType (356) with caption key 1739241 and full-size
					' slot 1885. The third and fourth pairs both use RangeType (252), fourth
					' argument (253) and second key 1750385, and differ in caption key and in
					' their last arguments, (2514) and (2515).
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(356), Enums._RangeType), GetString(1739241), GetString(1692666), ConstantHashValue(192), ConstantHashValue(2513))
					stpOrdinances(ConstantHashValue(1885)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1739034), GetString(1739241), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(329)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetString(1739305), GetString(1750385), ConstantHashValue(253), ConstantHashValue(2514))
					stpOrdinances(ConstantHashValue(1529)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1739368), GetString(1739305), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(82)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetString(1751257), GetString(1750385), ConstantHashValue(253), ConstantHashValue(2515))
					stpOrdinances(ConstantHashValue(956)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1750344), GetString(1751257), ConstantHashValue(173))
					clsOrienter.EndPanel()
					' After the four pairs come range 2, with RangeType (92) like range 15, and a
					' raw entry in slot 62 from key 1740128. All three family members build these
					' two slots identically.
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1739786), GetString(1694253), ConstantHashValue(194), ConstantHashValue(2095))
					stpOrdinances(ConstantHashValue(62)) = clsOrienter.FormatRaw(GetString(1740128))
					' Slots 8 and 6 use RangeType (114) here. Offset 12 builds the same pair with
					' (111), and offset 13 keeps only slot 8, with (114).
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetString(1728947), GetString(1729001), ConstantHashValue(187), ConstantHashValue(3708))
					stpOrdinances(ConstantHashValue(6)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetString(1728971), GetString(1729063), ConstantHashValue(187), ConstantHashValue(1461))
					stpOrdinances(ConstantHashValue(22)) = clsOrienter.BuildLabelPlain(GetString(1729045))
					' SetXYTab gets ConstantHashValue(149) here, a first argument no other branch
					' uses, and neither margin call in this branch reuses it.
					clsOrienter.SetXYTab(ConstantHashValue(149), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					' FormatDefault lands at ConstantHashValue(353), matching this branch's count,
					' so it still occupies the last slot.
					stpOrdinances(ConstantHashValue(353)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1738617), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1738738), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Titles 109 and 111, keys 1736819 and 1738980, exist only in offsets 11 to
					' 13. With them this family has ten titles instead of eight.
					stpOrdinances(ConstantHashValue(109)) = clsOrienter.MakeTitle(GetString(1736819), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(111)) = clsOrienter.MakeTitle(GetString(1738980), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1720731), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel gets ConstantHashValue(3987). Slots 109 and 111 are filled above
					' this call, so the two extra titles are already in the array when it runs.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3987), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					' The footer margins here start from ConstantHashValue(212), not from this
					' branch's SetXYTab value. (212) is also the slot index of a footer written a
					' few lines below, so one table entry drives both.
					clsOrienter.SetMargins(ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' The first five footers mirror the first five titles: 65, 120, 147, 110 and
					' 109 map to 41, 21, 767, 768 and 420. The footer slot indices 767, 768 and
					' 420 are used only by this family.
					stpOrdinances(ConstantHashValue(767)) = clsOrienter.MakeFooter(GetString(1738617), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(768)) = clsOrienter.MakeFooter(GetString(1738738), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(420)) = clsOrienter.MakeFooter(GetString(1736819), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Unlike the eight-title branches, the footer section itself is split:
					' RestorePage and LayoutColumns come after five footers, and the other five
					' are built after them. The arguments reuse table entries: (306) is also the
					' slot of the first full-size button, (212) a footer slot, and (206) the
					' second argument of SetXYTab and SetMargins.
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(306), ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(499)) = clsOrienter.MakeFooter(GetString(1738980), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Footer 114 takes key 1721120 while title 213 takes 1720731, so in this
					' branch the last footer does not repeat its title's key; the other nine
					' footers do.
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1721120), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					' The second SetMargins starts from ConstantHashValue(146), which differs from
					' the (212) used for the footer margins; each call keeps its own second
					' argument, (206) and (309).
					clsOrienter.SetMargins(ConstantHashValue(146), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					' Slots 57 to 60 and 85 hold the same five buttons, with fourth arguments
					' (578), (1658), (1660), (1676) and (580), in all three family members. No
					' other branch writes slots 58, 59 or 60.
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1748685), GetString(1748761), ConstantHashValue(578), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(58)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1742649), GetString(1742642), ConstantHashValue(1658), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(59)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1742684), GetString(1762096), ConstantHashValue(1660), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(60)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1762075), GetString(1762147), ConstantHashValue(1676), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1769018), GetString(1769097), ConstantHashValue(580), ConstantHashValue(223))
					' This second RestorePage follows the second SavePage, so in this family each
					' SavePage has its own RestorePage.
					clsOrienter.RestorePage()
					' Offset 11 is the only branch that passes ConstantHashValue(108) as the
					' middle argument here; offsets 12 and 13 pass (147), as the eight-title
					' branches do. Table entry 108 is also a footer slot in those branches.
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(108), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1721309), GetString(1727491), ConstantHashValue(3703), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1727604), GetString(1727599), ConstantHashValue(3710), ConstantHashValue(223))
					' Slots 54 and 55, keyed 1746965 and 1747070 and 1747041 and 1747026, with
					' fourth arguments (3711) and (3712), also appear in offsets 8, 14 and 15.
					' Offsets 12 and 13 use other keys in these slots.
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1746965), GetString(1747070), ConstantHashValue(3711), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1747041), GetString(1747026), ConstantHashValue(3712), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715598), GetString(1693786), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 12 combines offset 11's layout with offset 9's content. Its raw and range
				' run up to slot 12, its titles 98 and 340, and its last five buttons repeat
				' offset 9. The typed button group, extra titles, split footers and buttons 57 to
				' 60 follow offset 11.
				Case 12
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(353)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' Field key 1755456 and ConstantHashValue(3988) are used only by this branch.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3988), clsOrienter.GetFieldValue(GetString(1755456), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1730315))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695499), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1471))
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1730483))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695645), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1473))
					' The indexed button uses RangeType (386) with the same keys and arguments as
					' offsets 0 and 9 and the Else branch.
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetString(1695684), GetString(1693724), ConstantHashValue(829), ConstantHashValue(1278), GetString(1693786), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1728547))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1435))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
					' These names repeat those declared in offset 11. The separate Case block
					' scope keeps them apart, and the four keys and their order are identical, so
					' GetFieldValue receives the same joined key.
					Dim strPart1 As String = GetString(1747955)
					Dim strPart2 As String = GetString(1752378)
					Dim strPart3 As String = GetString(1751118)
					Dim strPart4 As String = GetString(1751207)
					Dim strLookup As String = clsOrienter.GetFieldValue(strPart1 & strPart2 & strPart3 & strPart4, "")
					stpOrdinances(ConstantHashValue(9)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1736952), ConstantHashValue(0), ConstantHashValue(3970), ConstantHashValue(1374), strLookup, ConstantHashValue(173))
					stpOrdinances(ConstantHashValue(15)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1736965), GetString(1737057), ConstantHashValue(803), ConstantHashValue(1109))
					stpOrdinances(ConstantHashValue(306)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1737107), GetString(1736965), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(356), Enums._RangeType), GetString(1739241), GetString(1692666), ConstantHashValue(192), ConstantHashValue(2513))
					stpOrdinances(ConstantHashValue(1885)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1739034), GetString(1739241), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(329)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetString(1739305), GetString(1750385), ConstantHashValue(253), ConstantHashValue(2514))
					stpOrdinances(ConstantHashValue(1529)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1739368), GetString(1739305), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(82)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetString(1751257), GetString(1750385), ConstantHashValue(253), ConstantHashValue(2515))
					stpOrdinances(ConstantHashValue(956)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1750344), GetString(1751257), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1739786), GetString(1694253), ConstantHashValue(194), ConstantHashValue(2095))
					stpOrdinances(ConstantHashValue(62)) = clsOrienter.FormatRaw(GetString(1740128))
					' Here slots 8 and 6 are RangeType (111) buttons, as in offsets 8 and 9,
					' although the rest of this section follows offset 11.
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728947), GetString(1729001), ConstantHashValue(187), ConstantHashValue(3708))
					stpOrdinances(ConstantHashValue(6)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728971), GetString(1729063), ConstantHashValue(187), ConstantHashValue(1461))
					stpOrdinances(ConstantHashValue(22)) = clsOrienter.BuildLabelPlain(GetString(1729045))
					' SetXYTab uses ConstantHashValue(212) here, the same first argument as the
					' footer margins, but the button margins still start from (146).
					clsOrienter.SetXYTab(ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(353)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1738617), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1738738), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(109)) = clsOrienter.MakeTitle(GetString(1736819), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(111)) = clsOrienter.MakeTitle(GetString(1738980), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1720684), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1720731), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel's first argument is ConstantHashValue(3989) in this branch.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3989), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(767)) = clsOrienter.MakeFooter(GetString(1738617), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(768)) = clsOrienter.MakeFooter(GetString(1738738), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(420)) = clsOrienter.MakeFooter(GetString(1736819), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(306), ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(499)) = clsOrienter.MakeFooter(GetString(1738980), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Footer slot ConstantHashValue(212) is written here after LayoutColumns has
					' received the same table entry as its second argument, so changing that entry
					' changes both the slot and the layout argument.
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1720684), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1721120), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(146), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1748685), GetString(1748761), ConstantHashValue(578), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(58)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1742649), GetString(1742642), ConstantHashValue(1658), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(59)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1742684), GetString(1762096), ConstantHashValue(1660), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(60)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1762075), GetString(1762147), ConstantHashValue(1676), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1769018), GetString(1769097), ConstantHashValue(580), ConstantHashValue(223))
					clsOrienter.RestorePage()
					' The final group has seven buttons: slots 233 and 238 as in offset 11, then
					' the five buttons offset 9 builds after its RestorePage.
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1721309), GetString(1727491), ConstantHashValue(3703), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1727604), GetString(1727599), ConstantHashValue(3710), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1704972), GetString(1704965), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1705068), GetString(1693724), ConstantHashValue(3980), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710715), GetString(1710812), ConstantHashValue(3981), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 13 is the family member built on offset 10. Its raw and range run up to
				' the indexed button, its title 220 key 1725577 and its closing buttons 54, 115,
				' 51 and 55 repeat offset 10 within the offset 11 layout. Like offset 10, it
				' builds neither the slot 6 range button nor the slot 22 label.
				Case 13
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(353)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' Field key 1760538 and ConstantHashValue(3990) appear only here.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3990), clsOrienter.GetFieldValue(GetString(1760538), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1730315))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695499), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1471))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1730483))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728079), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1430))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1728547))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728324), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1478))
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(743), Enums._RangeType), GetString(1726631), GetString(1726689), ConstantHashValue(829), ConstantHashValue(1476), GetString(1710892), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
					Dim strPart1 As String = GetString(1747955)
					Dim strPart2 As String = GetString(1752378)
					Dim strPart3 As String = GetString(1751118)
					Dim strPart4 As String = GetString(1751207)
					Dim strLookup As String = clsOrienter.GetFieldValue(strPart1 & strPart2 & strPart3 & strPart4, "")
					stpOrdinances(ConstantHashValue(9)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1736952), ConstantHashValue(0), ConstantHashValue(3970), ConstantHashValue(1374), strLookup, ConstantHashValue(173))
					stpOrdinances(ConstantHashValue(15)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1736965), GetString(1737057), ConstantHashValue(803), ConstantHashValue(1109))
					stpOrdinances(ConstantHashValue(306)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1737107), GetString(1736965), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(356), Enums._RangeType), GetString(1739241), GetString(1692666), ConstantHashValue(192), ConstantHashValue(2513))
					stpOrdinances(ConstantHashValue(1885)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1739034), GetString(1739241), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(329)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetString(1739305), GetString(1750385), ConstantHashValue(253), ConstantHashValue(2514))
					stpOrdinances(ConstantHashValue(1529)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1739368), GetString(1739305), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(82)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetString(1751257), GetString(1750385), ConstantHashValue(253), ConstantHashValue(2515))
					stpOrdinances(ConstantHashValue(956)) = clsOrienter.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1750344), GetString(1751257), ConstantHashValue(173))
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1739786), GetString(1694253), ConstantHashValue(194), ConstantHashValue(2095))
					stpOrdinances(ConstantHashValue(62)) = clsOrienter.FormatRaw(GetString(1740128))
					' Slot 8 uses RangeType (114) as in offset 11. The branch then moves straight
					' to SetXYTab without building slot 6 or 22, so both stay Nothing.
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetString(1728947), GetString(1729001), ConstantHashValue(187), ConstantHashValue(3708))
					' SetXYTab gets ConstantHashValue(47). This branch also uses that entry
					' further down as the slot index of a footer, so a change to that entry moves
					' the footer and changes this argument together.
					clsOrienter.SetXYTab(ConstantHashValue(47), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(353)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1738617), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1738738), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(109)) = clsOrienter.MakeTitle(GetString(1736819), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(111)) = clsOrienter.MakeTitle(GetString(1738980), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1725577), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1720731), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel's first argument here is ConstantHashValue(3991).
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3991), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(767)) = clsOrienter.MakeFooter(GetString(1738617), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(768)) = clsOrienter.MakeFooter(GetString(1738738), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(420)) = clsOrienter.MakeFooter(GetString(1736819), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(306), ConstantHashValue(212), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(499)) = clsOrienter.MakeFooter(GetString(1738980), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1704972), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Footer 47 takes key 1725577, matching title 220, as it does in offset 10.
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1725577), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1721120), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(146), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1748685), GetString(1748761), ConstantHashValue(578), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(58)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1742649), GetString(1742642), ConstantHashValue(1658), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(59)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1742684), GetString(1762096), ConstantHashValue(1660), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(60)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1762075), GetString(1762147), ConstantHashValue(1676), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1769018), GetString(1769097), ConstantHashValue(580), ConstantHashValue(223))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1721309), GetString(1727491), ConstantHashValue(3703), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1727604), GetString(1727599), ConstantHashValue(3710), ConstantHashValue(223))
					' Slot 54 repeats offset 10's entry with fourth argument (3984), and slots 51
					' and 55 below carry offset 10's (3985) and (3986) buttons.
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1704972), GetString(1704965), ConstantHashValue(3984), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715598), GetString(1693786), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1725290), GetString(1726689), ConstantHashValue(3985), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1747999), GetString(1748279), ConstantHashValue(3986), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 8 appears after offset 13, but cases are matched by value, so its
				' position has no effect. It combines offset 11's raw and range run with offset
				' 9's slots 17 through 22, and uses offset 9's button group before RestorePage and
				' offset 11's last five buttons, all in the eight-title layout.
				Case 8
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(158)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' Key 1782837 is shared with offsets 14 and 15, but ConstantHashValue(2577) as
					' the second argument belongs to this branch alone.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2577), clsOrienter.GetFieldValue(GetString(1782837), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1747172))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1747233), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1427))
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(3197), Enums._RangeType), GetString(1747376), GetString(1747070), ConstantHashValue(829), ConstantHashValue(1429), GetString(1704965), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1730483))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728079), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1430))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1728547))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1435))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					' Slot 191 is the type (8) tool button here, even though the run above matches
					' offset 11, which uses (12).
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1728671), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1343))
					stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1728671), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1431))
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728947), GetString(1729001), ConstantHashValue(187), ConstantHashValue(3708))
					stpOrdinances(ConstantHashValue(6)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1728971), GetString(1729063), ConstantHashValue(187), ConstantHashValue(1461))
					stpOrdinances(ConstantHashValue(22)) = clsOrienter.BuildLabelPlain(GetString(1729045))
					' SetXYTab and both SetMargins calls use ConstantHashValue(141) in this
					' branch, as in offsets 9, 10, 14 and 15.
					clsOrienter.SetXYTab(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1706822), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Title 98 takes key 1715558 here, as in offsets 0, 11, 14 and 15 and the Else
					' branch; offsets 9, 10, 12 and 13 use 1704972.
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1720731), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel receives ConstantHashValue(3992) in this branch.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3992), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1706822), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Footer 114 takes key 1721120 while title 213 takes 1720731, the same pairing
					' as in offsets 9, 11, 12 and 13.
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1721120), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1721309), GetString(1727491), ConstantHashValue(3703), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1727604), GetString(1727599), ConstantHashValue(3710), ConstantHashValue(223))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					' The five closing buttons after LayoutColumns match offset 11's last five key
					' for key, and offsets 14 and 15 repeat them as well.
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1746965), GetString(1747070), ConstantHashValue(3711), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1747041), GetString(1747026), ConstantHashValue(3712), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715598), GetString(1693786), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 14 is the Else branch's page with a different opening. It shares field
				' key 1782837 and (3993) with offset 15, and its raw and range run starts from raw
				' key 1775468 with range buttons ending in (1489), (1493) and (1500). From slot 12
				' to the first SavePage it matches the Else branch except for SetXYTab and
				' LayoutPanel. It closes with the last five buttons of offsets 8 and 11.
				Case 14
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(158)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' ConstantHashValue(3993) and key 1782837 are exactly those of offset 15, so
					' the two branches build the same first slot.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3993), clsOrienter.GetFieldValue(GetString(1782837), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					' Raw key 1775468 in slot 37 is used only by offsets 14 and 15, and so are the
					' values (1489), (1493) and (1500) that end the range buttons after it. Raw
					' keys 1695603 and 1693788 in slots 39 and 34 are the ones offset 0 puts in
					' slots 37 and 34.
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1775468))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1747233), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1489))
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(3197), Enums._RangeType), GetString(1747376), GetString(1747070), ConstantHashValue(829), ConstantHashValue(1493), GetString(1704965), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1695603))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728079), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1500))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1693788))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1511))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
					' Range 17 ends in (1253) here and range 2 in (1412), the Else branch's
					' values; offset 15 uses offset 0's (1267) and (1451).
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1694129), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1253))
					stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1692359), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1412))
					' No slot 6 button follows slot 8 here; within this section, that is where
					' this branch differs from offset 15.
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1692569), GetString(1692666), ConstantHashValue(187), ConstantHashValue(1419))
					clsOrienter.SetXYTab(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Title 213 uses key 1715707, the caption of this branch's slot 233 button.
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1715707), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel's first argument is ConstantHashValue(3994), which differs from
					' offset 15's (3995) even though the slots filled above are nearly the same.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3994), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1715707), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
					' Slot 233 uses keys 1715707 and 1704969 here, as in offsets 0 and 15 and the
					' Else branch. No slot 238 entry follows in this branch.
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715707), GetString(1704969), ConstantHashValue(3703), ConstantHashValue(223))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					' The closing five are the buttons of offsets 8 and 11. By contrast, the Else
					' branch's last five start with slot 115 keyed 1704972.
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1746965), GetString(1747070), ConstantHashValue(3711), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1747041), GetString(1747026), ConstantHashValue(3712), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715598), GetString(1693786), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))

				' Offset 15 is to offset 0 what offset 14 is to the Else branch. It keeps offset
				' 14's opening run but takes offset 0's range values (1267) and (1451), its slot 6
				' button, its key 1709483 for title 213 and footer 114, and its slot 238 button
				' keyed 1708345.
				Case 15
					strTabName = GetString(1702436)
					intOrdCount = ConstantHashValue(158)
					ReDim stpOrdinances(intOrdCount)
					clsOrienter.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
					' This first slot is built with exactly offset 14's arguments, so the two
					' pages first differ at range 17 below.
					stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3993), clsOrienter.GetFieldValue(GetString(1782837), ""), ConstantHashValue(1290))
					stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
					stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
					stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
					stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
					stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
					stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
					stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1775468))
					stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1747233), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1489))
					stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(3197), Enums._RangeType), GetString(1747376), GetString(1747070), ConstantHashValue(829), ConstantHashValue(1493), GetString(1704965), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1695603))
					stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1728079), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1500))
					stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1693788))
					stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1511))
					stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
					stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
					' Range 17 ends in (1267) here, and range 2 two lines down in (1451); both are
					' offset 0's values.
					stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1694129), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1267))
					stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1692359), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
					stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1451))
					stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1692569), GetString(1692666), ConstantHashValue(187), ConstantHashValue(1419))
					' Offsets 0 and 15 are the only branches that build this RangeType (104)
					' button in slot 6. It reuses second key 1692666 from the slot 8 button just
					' above.
					stpOrdinances(ConstantHashValue(6)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(104), Enums._RangeType), GetString(1709254), GetString(1692666), ConstantHashValue(194), ConstantHashValue(1425))
					clsOrienter.SetXYTab(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
					stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
					stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
					clsOrienter.NewPanel()
					stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
					clsOrienter.EndPanel()
					stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
					stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
					stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
					stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
					stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
					stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					' Title 213 takes key 1709483 and footer 114 repeats it; only offset 0 does
					' the same.
					stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1709483), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
					stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
					' LayoutPanel gets ConstantHashValue(3995), a value no other branch uses.
					PanelLayoutHelper.LayoutPanel(ConstantHashValue(3995), stpOrdinances, clsOrienter, ConstantHashValue(85))
					clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
					stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(206))
					stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1709483), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
					stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
					clsOrienter.SavePage()
					clsOrienter.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
					stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715707), GetString(1704969), ConstantHashValue(3703), ConstantHashValue(223))
					clsOrienter.RestorePage()
					clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
					' Slot 238, keyed 1708345 with fourth argument (3976), heads the closing group
					' as in offset 0. The five buttons after it match those of offsets 8, 11 and
					' 14.
					stpOrdinances(ConstantHashValue(238)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1708345), GetString(1708444), ConstantHashValue(3976), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1746965), GetString(1747070), ConstantHashValue(3711), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1747041), GetString(1747026), ConstantHashValue(3712), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715598), GetString(1693786), ConstantHashValue(3713), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
					stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))
			End Select
		Else
			' This branch runs only when intIndex equals ConstantHashValue(1534). It follows the
			' same recipe as offset 0 except that range 17 ends in (1253), range 2 ends in (1412),
			' title 213 and footer 114 use key 1715707, and slots 6 and 238 are never assigned.
			strTabName = GetString(1702436)
			intOrdCount = ConstantHashValue(158)
			ReDim stpOrdinances(intOrdCount)
			' Only this branch and offset 0 pass ConstantHashValue(953) here, and they use the
			' same first-slot arguments below, so the two pages start identically.
			clsOrienter.SetPageVisibility(ConstantHashValue(953), ConstantHashValue(160), ConstantHashValue(1) <> 0)
			stpOrdinances(ConstantHashValue(1)) = clsOrienter.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3978), clsOrienter.GetFieldValue(GetString(1702475), ""), ConstantHashValue(1290))
			stpOrdinances(ConstantHashValue(164)) = clsOrienter.FieldCB(GetString(1702564), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
			stpOrdinances(ConstantHashValue(166)) = clsOrienter.FieldCB(GetString(1702548), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
			stpOrdinances(ConstantHashValue(23)) = clsOrienter.FormatPlain(GetString(1702887))
			stpOrdinances(ConstantHashValue(35)) = clsOrienter.FormatPlain(GetString(1702864))
			stpOrdinances(ConstantHashValue(25)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1702848), GetString(1700986), ConstantHashValue(174), ConstantHashValue(175))
			stpOrdinances(ConstantHashValue(24)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1689779), GetString(1689755), ConstantHashValue(43), ConstantHashValue(176))
			stpOrdinances(ConstantHashValue(36)) = clsOrienter.FormatPlain(GetString(1695445))
			stpOrdinances(ConstantHashValue(39)) = clsOrienter.FormatRaw(GetString(1695430))
			stpOrdinances(ConstantHashValue(7)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695499), GetString(1695614), ConstantHashValue(181), ConstantHashValue(1471))
			stpOrdinances(ConstantHashValue(37)) = clsOrienter.FormatRaw(GetString(1695603))
			stpOrdinances(ConstantHashValue(14)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1695645), GetString(1695719), ConstantHashValue(178), ConstantHashValue(1473))
			stpOrdinances(ConstantHashValue(236)) = clsOrienter.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetString(1695684), GetString(1693724), ConstantHashValue(829), ConstantHashValue(1278), GetString(1693786), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(34)) = clsOrienter.FormatRaw(GetString(1693788))
			stpOrdinances(ConstantHashValue(12)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1693826), GetString(1693958), ConstantHashValue(181), ConstantHashValue(1511))
			stpOrdinances(ConstantHashValue(190)) = clsOrienter.FormatPlain(GetString(1694072))
			stpOrdinances(ConstantHashValue(191)) = clsOrienter.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
			' The final argument (1253) here, and (1412) two lines down, are where this page first
			' differs from offset 0.
			stpOrdinances(ConstantHashValue(17)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetString(1694129), GetString(1694253), ConstantHashValue(283), ConstantHashValue(1253))
			stpOrdinances(ConstantHashValue(135)) = clsOrienter.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1692359), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))
			stpOrdinances(ConstantHashValue(2)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1692452), GetString(1692504), ConstantHashValue(194), ConstantHashValue(1412))
			' The range section ends at slot 8. With no slot 6 button, slot 6 stays Nothing and
			' SetXYTab follows directly.
			stpOrdinances(ConstantHashValue(8)) = clsOrienter.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1692569), GetString(1692666), ConstantHashValue(187), ConstantHashValue(1419))
			clsOrienter.SetXYTab(ConstantHashValue(199), ConstantHashValue(206))
			stpOrdinances(ConstantHashValue(28)) = clsOrienter.FormatPlain(GetString(1715200))
			stpOrdinances(ConstantHashValue(3)) = clsOrienter.BuildLabelTextBasic(GetString(1715309), ConstantHashValue(1), ConstantHashValue(207))
			stpOrdinances(ConstantHashValue(30)) = clsOrienter.BuildLabelForIndex(ConstantHashValue(16))
			clsOrienter.NewPanel()
			stpOrdinances(ConstantHashValue(16)) = clsOrienter.GetDept()
			clsOrienter.EndPanel()
			stpOrdinances(ConstantHashValue(208)) = clsOrienter.BuildLabelA()
			stpOrdinances(ConstantHashValue(209)) = clsOrienter.BuildLabelC()
			stpOrdinances(ConstantHashValue(158)) = clsOrienter.FormatDefault()
			stpOrdinances(ConstantHashValue(27)) = clsOrienter.BuildLabelB()
			stpOrdinances(ConstantHashValue(105)) = clsOrienter.TextHeadingC()
			stpOrdinances(ConstantHashValue(65)) = clsOrienter.MakeTitle(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(120)) = clsOrienter.MakeTitle(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(147)) = clsOrienter.MakeTitle(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(110)) = clsOrienter.MakeTitle(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(98)) = clsOrienter.MakeTitle(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(340)) = clsOrienter.MakeTitle(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(220)) = clsOrienter.MakeTitle(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			' Title 213 and footer 114 use key 1715707 here, which is also the slot 233 button's
			' caption. Offset 0 uses 1709483 for the title and footer but keeps 1715707 on its
			' button.
			stpOrdinances(ConstantHashValue(213)) = clsOrienter.MakeTitle(GetString(1715707), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(215)) = clsOrienter.FormatPlain(GetString(1715711))
			stpOrdinances(ConstantHashValue(48)) = clsOrienter.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(1718074), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
			' The LayoutPanel call is identical to offset 0's, with ConstantHashValue(3979). At
			' this point the two branches' arrays differ only in slots 17, 2, 6 and 213.
			PanelLayoutHelper.LayoutPanel(ConstantHashValue(3979), stpOrdinances, clsOrienter, ConstantHashValue(85))
			clsOrienter.SetXYTab(ConstantHashValue(218), ConstantHashValue(85))
			stpOrdinances(ConstantHashValue(64)) = clsOrienter.TextHeadingE()
			clsOrienter.SavePage()
			clsOrienter.SetMargins(ConstantHashValue(199), ConstantHashValue(206))
			stpOrdinances(ConstantHashValue(41)) = clsOrienter.MakeFooter(GetString(1702848), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(21)) = clsOrienter.MakeFooter(GetString(1689779), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(118)) = clsOrienter.MakeFooter(GetString(1715268), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(108)) = clsOrienter.MakeFooter(GetString(1715379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(45)) = clsOrienter.MakeFooter(GetString(1715558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(212)) = clsOrienter.MakeFooter(GetString(1715598), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(47)) = clsOrienter.MakeFooter(GetString(1715587), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(114)) = clsOrienter.MakeFooter(GetString(1715707), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
			stpOrdinances(ConstantHashValue(121)) = clsOrienter.FormatPlain(GetString(1718215))
			clsOrienter.SavePage()
			clsOrienter.SetMargins(ConstantHashValue(199), ConstantHashValue(309))
			stpOrdinances(ConstantHashValue(117)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1702848), GetString(1716332), ConstantHashValue(224), ConstantHashValue(223))
			stpOrdinances(ConstantHashValue(11)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1689779), GetString(1706749), ConstantHashValue(225), ConstantHashValue(223))
			stpOrdinances(ConstantHashValue(85)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1706822), GetString(1706909), ConstantHashValue(873), ConstantHashValue(223))
			stpOrdinances(ConstantHashValue(57)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715379), GetString(1706988), ConstantHashValue(874), ConstantHashValue(223))
			' RestorePage follows this fifth button directly, and unlike offset 0 no slot 238
			' entry is built afterwards.
			stpOrdinances(ConstantHashValue(233)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715707), GetString(1704969), ConstantHashValue(3703), ConstantHashValue(223))
			clsOrienter.RestorePage()
			clsOrienter.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))
			' The closing five buttons, 115, 54, 55, 51 and 56, use the same keys and fourth
			' arguments as the five buttons offset 0 builds after its slot 238 button.
			stpOrdinances(ConstantHashValue(115)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1704972), GetString(1704965), ConstantHashValue(3713), ConstantHashValue(223))
			stpOrdinances(ConstantHashValue(54)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1705068), GetString(1693724), ConstantHashValue(3980), ConstantHashValue(223))
			stpOrdinances(ConstantHashValue(55)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710715), GetString(1710812), ConstantHashValue(3981), ConstantHashValue(223))
			stpOrdinances(ConstantHashValue(51)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1715587), GetString(1710892), ConstantHashValue(3714), ConstantHashValue(223))
			' As in every branch, slot 56 is written last. The Sub then returns, leaving
			' strTabName, intOrdCount and the filled array in the caller's variables and
			' clsOrienter in the state its last calls produced.
			stpOrdinances(ConstantHashValue(56)) = clsOrienter.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1710894), GetString(1710942), ConstantHashValue(875), ConstantHashValue(223))
		End If
	End Sub
End Module
