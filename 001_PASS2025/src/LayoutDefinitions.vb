' Fills in one of six panel layouts, chosen by layoutId. Each handled case sets the same title and
' count, allocates a fresh lines array, and writes formatted strings into chosen slots of it by
' calling builders on the PanelState passed in. Between builder calls the code changes that state
' through indents, margins, groups, saved and backed-up pages and column settings, so statement
' order is part of each layout and each builder runs after whatever the earlier calls did.
' PanelLayoutHelper.LayoutDefault and LayoutPanel also receive the half-filled array and the state
' partway through. An id outside the six handled values returns with every argument as the caller
' passed it.
Imports PASS_2025.Enums

''' <summary>
''' The module keeps no fields of its own, so BuildLayout's output depends only on its arguments, on
''' the PanelState methods it calls, and on the StringTable and ConstantTable2 lookups. Two calls
''' with the same id and an equal starting state therefore run the same sequence of builder calls.
''' </summary>
Module LayoutDefinitions
	''' <summary>
	''' All five parameters are ByRef. title, count and lines are outputs that every handled case
	''' overwrites, while layoutId is only read. Because state is ByRef, the caller sees every
	''' change its methods make, whether PanelState is a class or a structure. A caller must not
	''' expect lines to still be the array it passed in, because each handled case replaces it with
	''' ReDim.
	''' </summary>
	Public Sub BuildLayout(ByRef layoutId As Integer, ByRef title As String, ByRef count As Integer, ByRef lines() As String, ByRef state As PanelLayoutHelper.PanelState)
		' Subtracting ConstantTable2.ConstantHashValue(3256) makes the id relative, so cases 0 to
		' 5 cover six consecutive ids starting at that base. For example, an id equal to the base
		' plus 3 runs case 3. An id below the base gives a negative difference and an id above the
		' base plus 5 gives a difference over 5, and both land in Case Else.
		Select Case layoutId - ConstantTable2.ConstantHashValue(3256)
			' Case 0 writes a header cell, two section texts, plain texts, range and typed
			' buttons, a spacer, a separator group, seven title rows, seven matching footer rows
			' and eleven basic buttons. The later cases reuse this skeleton and change individual
			' slots, keys and lookups, so comparing a case with this one shows what makes it
			' different.
			Case 0
				' All six handled cases assign this same title key, so the title does not tell the
				' layouts apart; only the slot contents do.
				title = StringTable.GetString(1617726)
				' count comes from the same lookup in every case. It is also the slot index that
				' FormatDefault writes further down, which ties count to the size of the array
				' allocated next.
				count = ConstantTable2.ConstantHashValue(218)
				' ReDim without Preserve throws away the caller's array and creates a new one
				' whose elements all start as Nothing, so any slot a case never assigns stays
				' Nothing. The upper bound count + ConstantHashValue(1) - 1 gives count +
				' ConstantHashValue(1) elements. The later write to index count stays in range
				' only while ConstantHashValue(1) is at least 1; with count 10 and 1, for
				' instance, the indices run from 0 to 10.
				ReDim lines(count + ConstantTable2.ConstantHashValue(1) - 1)
				' This runs before any builder, so every row in the case is built after it. The
				' Boolean third argument comes from comparing a lookup with zero rather than from
				' a literal. Case 3 passes ConstantHashValue(584) and case 5 passes
				' ConstantHashValue(507) as the first argument, while cases 0, 1, 2 and 4 pass
				' ConstantHashValue(659).
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' GetCaption is evaluated first, with an empty second argument, and its result
				' becomes the third argument of FormatCellWithValue. Cases 1, 2 and 4 share a
				' different caption key and second lookup from case 0. Case 3 reads its caption
				' into a local first, and case 5 also changes the last lookup.
				lines(ConstantTable2.ConstantHashValue(4)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3606), state.GetCaption(StringTable.GetString(1617763), ""), ConstantTable2.ConstantHashValue(115))
				' The two section texts in each case differ only in caption key, slot and third
				' lookup. They share the second lookup, which varies from case to case:
				' ConstantHashValue(667) here, 1218 in cases 1 and 5, and 1361 in cases 2, 3 and
				' 4.
				lines(ConstantTable2.ConstantHashValue(164)) = state.BuildSectionText(StringTable.GetString(1617846), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(166)) = state.BuildSectionText(StringTable.GetString(1617822), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				' From here through the range button in slot ConstantHashValue(6), the calls are
				' the same in all six cases, apart from the last lookup of the first range button
				' in case 5. A change meant for every layout therefore has to be repeated in each
				' case.
				lines(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(1617896))
				' CType converts a table value to _ButtonType, so the button kind is set by
				' ConstantTable2 and not by a named enum member. This typed button passes an empty
				' string where the later typed buttons pass a caption text, and it ends with the
				' same ConstantHashValue(338) as most of them.
				lines(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1621339), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				' The two plain texts written here use keys 1621416 and 1621415, which come back
				' as the second text keys of two basic buttons at the end of the case. Changing a
				' key in one place leaves the other place on the old key.
				lines(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(1621416))
				lines(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetString(1621415))
				lines(ConstantTable2.ConstantHashValue(147)) = state.FormatPlain(StringTable.GetString(1621386))
				' Each range button takes a _RangeType converted from a lookup, a caption key, a
				' second text key and two numeric lookups. Caption key 1621503 shows up again
				' below in a title row, a footer row and a basic button, so several rows are
				' linked only by sharing a string key.
				lines(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1621503), StringTable.GetString(1621494), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				' Key 1621505 is likewise shared with a title, a footer and a basic button in
				' every case.
				lines(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1621505), StringTable.GetString(1621700), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				lines(ConstantTable2.ConstantHashValue(110)) = state.FormatPlain(StringTable.GetString(1621817))
				' The range type here is converted from ConstantHashValue(88), and the caption key
				' 1621813 returns as the caption of the basic button at slot ConstantHashValue(56)
				' in cases 0 to 4.
				lines(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1621813), StringTable.GetString(1621790), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
				lines(ConstantTable2.ConstantHashValue(102)) = state.FormatPlain(StringTable.GetString(1621774))
				' Case 0 uses its own raw text key in slot ConstantHashValue(213). Cases 1, 2 and
				' 4 use 1623697 and case 5 uses 1670004, while case 3 writes a title into that
				' slot and puts its raw texts elsewhere.
				lines(ConstantTable2.ConstantHashValue(213)) = state.FormatRaw(StringTable.GetString(1621882))
				' Slot ConstantHashValue(12) receives a range button only in cases 0, 3 and 5. In
				' cases 1, 2 and 4 it is never assigned and stays Nothing after the ReDim.
				lines(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1621824), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(3608))
				' This button and the one above share the range type and the second text key. They
				' differ in caption key, third lookup and last lookup, so the last two lookups are
				' what tell them apart apart from the caption.
				lines(ConstantTable2.ConstantHashValue(1)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1619669), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3609))
				' Raw text key 1619734 goes to slot ConstantHashValue(8) here and in case 5. Case
				' 1 puts the same key in slot ConstantHashValue(339) and writes a different raw
				' text to slot 8.
				lines(ConstantTable2.ConstantHashValue(8)) = state.FormatRaw(StringTable.GetString(1619734))
				' Only case 0 and case 3 put a typed button in slot ConstantHashValue(45); case 5
				' writes a title row to that same slot. This button passes a StringTable text as
				' its sixth argument, whereas case 3 passes a caption obtained through GetCaption.
				lines(ConstantTable2.ConstantHashValue(45)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1619834), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3610), ConstantTable2.ConstantHashValue(3611), StringTable.GetString(1619800), ConstantTable2.ConstantHashValue(338))
				' Here the range button at slot ConstantHashValue(2) uses the _RangeType from
				' ConstantHashValue(19). Cases 1 to 4 switch that slot to ConstantHashValue(118)
				' with caption key 1623932.
				lines(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1607897), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3612))
				' Slot ConstantHashValue(113) holds a range button here, a title row in case 4,
				' and a different range button in case 3. The slot index alone does not tell you
				' what kind of row it holds.
				lines(ConstantTable2.ConstantHashValue(113)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606975), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(1224))
				' The spacer in slot ConstantHashValue(339) appears only in case 0. Case 1 puts
				' raw text there, and cases 2 to 5 leave the slot unassigned.
				lines(ConstantTable2.ConstantHashValue(339)) = state.BuildSpacer(ConstantTable2.ConstantHashValue(4))
				' This typed button at slot ConstantHashValue(340) is the same in cases 0, 1, 2
				' and 4. Its sixth argument is a StringTable text rather than the empty string
				' used at slot ConstantHashValue(18).
				lines(ConstantTable2.ConstantHashValue(340)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1606946), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3610), ConstantTable2.ConstantHashValue(1223), StringTable.GetString(1606935), ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1606477), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1243))
				lines(ConstantTable2.ConstantHashValue(19)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606564), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(3613))
				' The last range button before the indent change. Its slot ConstantHashValue(15)
				' is reused with a different range type and caption in cases 2, 3 and 4, each of
				' which writes a raw text into a nearby slot just before it.
				lines(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1611614), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3614))
				' The indent change only affects builders called after it, which is why it sits
				' between the range-button block and the labels. Case 0 passes
				' ConstantHashValue(141) as the first argument, cases 1, 2, 4 and 5 pass 98, and
				' case 3 passes 89.
				state.SetIndents(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(111)) = state.FormatPlain(StringTable.GetString(1611679))
				' The label text is built with key 1611759, ConstantHashValue(1) and
				' ConstantHashValue(207), and this call is the same in every case.
				lines(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(1611759), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				' The index argument uses the same lookup, ConstantHashValue(16), as the slot the
				' separator is written to just below. The label and the separator stay paired only
				' while both places use that lookup.
				lines(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				' Only the separator is built between BeginGroup and EndGroup. Moving another
				' builder between those two calls would also put it inside the group.
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
				state.EndGroup()
				' LayoutDefault gets the partly filled array and the current state at this point,
				' so it sees only the slots filled so far. Case 4 never makes this call, so its
				' labels and titles follow the separator group directly.
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), lines, state)
				lines(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				lines(ConstantTable2.ConstantHashValue(209)) = state.BuildLabelC()
				' This writes the slot whose index is the value returned as count, which is the
				' last index the ReDim bound covers when ConstantHashValue(1) is 1.
				lines(ConstantTable2.ConstantHashValue(218)) = state.FormatDefault()
				lines(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				' The heading comes right before the title rows, and it is built after
				' LayoutDefault in every case that calls LayoutDefault.
				lines(ConstantTable2.ConstantHashValue(118)) = state.TextHeadingC()
				' The title rows share every numeric argument and differ only in caption key and
				' slot. Each caption key appears again in a MakeFooter row further down, so the
				' title list and the footer list have to change together. In this case both lists
				' use the same seven keys in the same order.
				lines(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(98)) = state.MakeTitle(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(1609788), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(1610102), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(1610137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(10)) = state.MakeTitle(StringTable.GetString(1610134), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' A plain text and the full-height button follow the titles, with the same keys
				' and lookups in every case.
				lines(ConstantTable2.ConstantHashValue(108)) = state.FormatPlain(StringTable.GetString(1610123))
				' BuildFullButtonHeight takes a _ButtonType from ConstantHashValue(12), a caption
				' key, a second text key and three lookups. The last lookup,
				' ConstantHashValue(141), is the same one case 0 passed as the first argument to
				' SetIndents.
				lines(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1610234), StringTable.GetString(1610230), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel receives a first lookup that differs in each case (3615 here, then
				' 3625, 3629, 3634, 3640 and 3649 in cases 1 to 5), together with the array, the
				' state and ConstantHashValue(85). The indent call that follows passes that same
				' ConstantHashValue(85) as its second argument.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3615), lines, state, ConstantTable2.ConstantHashValue(85))
				' The first argument is the same lookup that supplies count, and the second
				' matches LayoutPanel's last argument. The indents therefore change only after
				' LayoutPanel has run with the earlier indents.
				state.SetIndents(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				' The margins are set between the heading and the footer rows, so they apply to
				' the footers and not to the titles above. Cases 0, 3 and 5 pass
				' ConstantHashValue(89) as the first argument, and cases 1, 2 and 4 pass 98.
				state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
				' Each footer mirrors a title, with ConstantHashValue(219) in place of the title's
				' ConstantHashValue(211) as the fourth argument. The seven footers here use the
				' seven title keys in the same order but write to a different set of slots.
				lines(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(47)) = state.MakeFooter(StringTable.GetString(1609788), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetString(1610102), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetString(1610137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetString(1610134), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' A plain text separates the footers from the basic buttons. The margin call that
				' follows is what gives the buttons different settings from the footers.
				lines(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(1610199))
				' The margins change again before the basic buttons. Case 3 passes
				' ConstantHashValue(137) as the first argument, and case 5 passes 89 and calls
				' SavePage before this margin call rather than after it.
				state.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
				' Every basic button in every case converts the same ConstantHashValue(7) to
				' _ButtonType and ends with ConstantHashValue(223). The buttons vary by caption
				' key, second text key and one lookup. Many of the caption keys are the title
				' keys, and several second keys are the plain texts written near the top.
				lines(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610265), StringTable.GetString(1610245), ConstantTable2.ConstantHashValue(3616), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(56)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621813), StringTable.GetString(1610352), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
				' Key 1621416 was written as plain text earlier in the case; here it is the second
				' text of the button captioned 1621505, and the button below pairs 1621503 with
				' 1621415 in the same way.
				lines(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621505), StringTable.GetString(1621416), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621503), StringTable.GetString(1621415), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1609788), StringTable.GetString(1610341), ConstantTable2.ConstantHashValue(3617), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(57)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610106), StringTable.GetString(1610381), ConstantTable2.ConstantHashValue(3618), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610102), StringTable.GetString(1610371), ConstantTable2.ConstantHashValue(3619), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610137), StringTable.GetString(1610475), ConstantTable2.ConstantHashValue(3620), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610134), StringTable.GetString(1610456), ConstantTable2.ConstantHashValue(3621), ConstantTable2.ConstantHashValue(223))
				' The last two buttons in case 0 use caption keys that have no title or footer row
				' here; case 3 gives both of them title and footer rows as well.
				lines(ConstantTable2.ConstantHashValue(60)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624523), StringTable.GetString(1624584), ConstantTable2.ConstantHashValue(3622), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624591), StringTable.GetString(1623410), ConstantTable2.ConstantHashValue(3623), ConstantTable2.ConstantHashValue(223))
				' Return leaves the Sub at once. A Select Case in Visual Basic never falls through
				' into the next Case, so this only makes the exit explicit.
				Return
			' Case 1 follows case 0 but drops the range buttons at slots ConstantHashValue(12) and
			' 113 and the typed button at slot 45. It puts raw text in slot 339 instead of the
			' spacer and has six titles, six footers and nine basic buttons.
			Case 1
				title = StringTable.GetString(1617726)
				count = ConstantTable2.ConstantHashValue(218)
				ReDim lines(count + ConstantTable2.ConstantHashValue(1) - 1)
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' This caption key and second lookup are shared by cases 1, 2 and 4, so changing
				' them here does not change those other two cases.
				lines(ConstantTable2.ConstantHashValue(4)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3624), state.GetCaption(StringTable.GetString(1623493), ""), ConstantTable2.ConstantHashValue(115))
				' Both section texts use ConstantHashValue(1218), which case 5 also uses, instead
				' of case 0's 667.
				lines(ConstantTable2.ConstantHashValue(164)) = state.BuildSectionText(StringTable.GetString(1623577), ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(166)) = state.BuildSectionText(StringTable.GetString(1623658), ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(1617896))
				lines(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1621339), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(1621416))
				lines(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetString(1621415))
				lines(ConstantTable2.ConstantHashValue(147)) = state.FormatPlain(StringTable.GetString(1621386))
				lines(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1621503), StringTable.GetString(1621494), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				lines(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1621505), StringTable.GetString(1621700), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				lines(ConstantTable2.ConstantHashValue(110)) = state.FormatPlain(StringTable.GetString(1621817))
				lines(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1621813), StringTable.GetString(1621790), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
				lines(ConstantTable2.ConstantHashValue(102)) = state.FormatPlain(StringTable.GetString(1621774))
				' Raw text 1623697 in slot ConstantHashValue(213) is shared with cases 2 and 4.
				' Case 3 writes the same key into two other slots.
				lines(ConstantTable2.ConstantHashValue(213)) = state.FormatRaw(StringTable.GetString(1623697))
				lines(ConstantTable2.ConstantHashValue(1)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1619669), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3609))
				' Slot ConstantHashValue(8) gets the raw text 1623786 here and in cases 2 and 4.
				' Case 3 writes that key to slot 138 instead.
				lines(ConstantTable2.ConstantHashValue(8)) = state.FormatRaw(StringTable.GetString(1623786))
				' From this case on, the range button at slot ConstantHashValue(2) uses the
				' _RangeType from ConstantHashValue(118), caption key 1623932 and last lookup
				' 1226. Cases 1 to 4 are the same here.
				lines(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1623932), StringTable.GetString(1623880), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(1226))
				' Slot ConstantHashValue(339) holds raw text here, whereas case 0 put the spacer
				' in it. The key is the one case 0 wrote to slot ConstantHashValue(8).
				lines(ConstantTable2.ConstantHashValue(339)) = state.FormatRaw(StringTable.GetString(1619734))
				lines(ConstantTable2.ConstantHashValue(340)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1606946), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3610), ConstantTable2.ConstantHashValue(1223), StringTable.GetString(1606935), ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1606477), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1243))
				lines(ConstantTable2.ConstantHashValue(19)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606564), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(3613))
				lines(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1611614), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3614))
				' Case 1 starts its indents from ConstantHashValue(98), as cases 2, 4 and 5 do.
				state.SetIndents(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(111)) = state.FormatPlain(StringTable.GetString(1611679))
				lines(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(1611759), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				lines(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
				state.EndGroup()
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), lines, state)
				lines(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				lines(ConstantTable2.ConstantHashValue(209)) = state.BuildLabelC()
				lines(ConstantTable2.ConstantHashValue(218)) = state.FormatDefault()
				lines(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				lines(ConstantTable2.ConstantHashValue(118)) = state.TextHeadingC()
				lines(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(98)) = state.MakeTitle(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Title key 1624056 is shared by cases 1 to 5 and is repeated in the footer
				' written to slot ConstantHashValue(46) and in the basic button at slot 54. All
				' three have to move together if the key changes.
				lines(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Key 1624052 is used here in cases 1, 2 and 4 for a title and a footer only; no
				' basic button uses it.
				lines(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(1624052), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(10)) = state.MakeTitle(StringTable.GetString(1610134), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(108)) = state.FormatPlain(StringTable.GetString(1610123))
				lines(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1610234), StringTable.GetString(1610230), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel runs with case 1's own first lookup, ConstantHashValue(3625), after
				' the same full-height button as case 0.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3625), lines, state, ConstantTable2.ConstantHashValue(85))
				state.SetIndents(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				' The footer margins use ConstantHashValue(98) here, whereas case 0 used 89.
				state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				' These six footers mirror the six titles above in the same order, with keys
				' 1624056 and 1624052 in place of case 0's 1609788 and 1610102.
				lines(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetString(1624052), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetString(1610134), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(1610199))
				state.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
				' From case 1 through case 4 the first button pairs caption 1610265 with second
				' text 1622142 and lookup 3626. Case 0 used 1610245 and 3616 for the same slot.
				lines(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610265), StringTable.GetString(1622142), ConstantTable2.ConstantHashValue(3626), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(56)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621813), StringTable.GetString(1610352), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621505), StringTable.GetString(1621416), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621503), StringTable.GetString(1621415), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(57)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610106), StringTable.GetString(1610381), ConstantTable2.ConstantHashValue(3618), ConstantTable2.ConstantHashValue(223))
				' The button at slot ConstantHashValue(54) uses key 1624056 to match the title and
				' footer rows of this case, with second text 1622488 and lookup 3627.
				lines(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624056), StringTable.GetString(1622488), ConstantTable2.ConstantHashValue(3627), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610137), StringTable.GetString(1610475), ConstantTable2.ConstantHashValue(3620), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610134), StringTable.GetString(1610456), ConstantTable2.ConstantHashValue(3621), ConstantTable2.ConstantHashValue(223))
				' The final button uses the same keys and lookup as case 0's last button; case 1
				' has no button at slot ConstantHashValue(60).
				lines(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624591), StringTable.GetString(1623410), ConstantTable2.ConstantHashValue(3623), ConstantTable2.ConstantHashValue(223))
				' Control returns with lines holding the slots written above and Nothing in every
				' other slot.
				Return
			' Case 2 follows case 1 with these changes: a different range type for slot
			' ConstantHashValue(1), raw text at slot 634 instead of 339, an extra raw text at slot
			' 104, a new range button at slot 15, and key 1628621 for the last title, the last
			' footer and the button at slot 51.
			Case 2
				title = StringTable.GetString(1617726)
				count = ConstantTable2.ConstantHashValue(218)
				ReDim lines(count + ConstantTable2.ConstantHashValue(1) - 1)
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				lines(ConstantTable2.ConstantHashValue(4)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3624), state.GetCaption(StringTable.GetString(1623493), ""), ConstantTable2.ConstantHashValue(115))
				' Section text keys 1629188 and 1629400 belong to this case alone. The shared
				' second lookup is ConstantHashValue(1361), as in cases 3 and 4.
				lines(ConstantTable2.ConstantHashValue(164)) = state.BuildSectionText(StringTable.GetString(1629188), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(166)) = state.BuildSectionText(StringTable.GetString(1629400), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(1617896))
				lines(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1621339), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(1621416))
				lines(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetString(1621415))
				lines(ConstantTable2.ConstantHashValue(147)) = state.FormatPlain(StringTable.GetString(1621386))
				lines(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1621503), StringTable.GetString(1621494), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				lines(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1621505), StringTable.GetString(1621700), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				lines(ConstantTable2.ConstantHashValue(110)) = state.FormatPlain(StringTable.GetString(1621817))
				lines(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1621813), StringTable.GetString(1621790), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
				lines(ConstantTable2.ConstantHashValue(102)) = state.FormatPlain(StringTable.GetString(1621774))
				lines(ConstantTable2.ConstantHashValue(213)) = state.FormatRaw(StringTable.GetString(1623697))
				' Only cases 2 and 4 convert ConstantHashValue(8) to _RangeType for this slot; the
				' other cases use ConstantHashValue(12). The last lookup also differs, 3628 here
				' and 3638 in case 4.
				lines(ConstantTable2.ConstantHashValue(1)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(8), _RangeType), StringTable.GetString(1619669), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3628))
				lines(ConstantTable2.ConstantHashValue(8)) = state.FormatRaw(StringTable.GetString(1623786))
				lines(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1623932), StringTable.GetString(1623880), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(1226))
				' Slot ConstantHashValue(634) gets raw text key 1628262 in cases 2 and 4. Case 3
				' writes that key to slot 328 instead.
				lines(ConstantTable2.ConstantHashValue(634)) = state.FormatRaw(StringTable.GetString(1628262))
				lines(ConstantTable2.ConstantHashValue(340)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1606946), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3610), ConstantTable2.ConstantHashValue(1223), StringTable.GetString(1606935), ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1606477), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1243))
				lines(ConstantTable2.ConstantHashValue(19)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606564), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(3613))
				' The raw text at slot ConstantHashValue(104) is built just before the range
				' button at slot 15, as in case 4.
				lines(ConstantTable2.ConstantHashValue(104)) = state.FormatRaw(StringTable.GetString(1628466))
				' The range button at slot ConstantHashValue(15) uses the _RangeType from
				' ConstantHashValue(118) and second text 1623880, which matches the button at slot
				' 2 and not the ConstantHashValue(19) type that cases 0, 1 and 5 use here.
				lines(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1628442), StringTable.GetString(1623880), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1227))
				state.SetIndents(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(111)) = state.FormatPlain(StringTable.GetString(1611679))
				lines(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(1611759), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				lines(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
				state.EndGroup()
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), lines, state)
				lines(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				lines(ConstantTable2.ConstantHashValue(209)) = state.BuildLabelC()
				lines(ConstantTable2.ConstantHashValue(218)) = state.FormatDefault()
				lines(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				lines(ConstantTable2.ConstantHashValue(118)) = state.TextHeadingC()
				lines(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(98)) = state.MakeTitle(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(1624052), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Key 1628621 appears here as a title and again in the footer at slot
				' ConstantHashValue(220). The button at slot 51 uses its own key instead, 1627654.
				lines(ConstantTable2.ConstantHashValue(10)) = state.MakeTitle(StringTable.GetString(1628621), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(108)) = state.FormatPlain(StringTable.GetString(1610123))
				lines(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1610234), StringTable.GetString(1610230), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel runs with ConstantHashValue(3629) as its first argument.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3629), lines, state, ConstantTable2.ConstantHashValue(85))
				state.SetIndents(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetString(1624052), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The footer at slot ConstantHashValue(220) uses the same key as the last title of
				' this case, so the two lists stay paired.
				lines(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetString(1628621), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(1610199))
				state.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
				lines(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610265), StringTable.GetString(1622142), ConstantTable2.ConstantHashValue(3626), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(56)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621813), StringTable.GetString(1610352), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621505), StringTable.GetString(1621416), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621503), StringTable.GetString(1621415), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(57)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610106), StringTable.GetString(1610381), ConstantTable2.ConstantHashValue(3618), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624056), StringTable.GetString(1622488), ConstantTable2.ConstantHashValue(3627), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610137), StringTable.GetString(1610475), ConstantTable2.ConstantHashValue(3620), ConstantTable2.ConstantHashValue(223))
				' This is the only basic button that case 2 changes from case 1: caption 1627654,
				' second text 1627741 and lookup 3630 replace 1610134, 1610456 and 3621.
				lines(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1627654), StringTable.GetString(1627741), ConstantTable2.ConstantHashValue(3630), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624591), StringTable.GetString(1623410), ConstantTable2.ConstantHashValue(3623), ConstantTable2.ConstantHashValue(223))
				' Control returns with lines holding the slots written above.
				Return
			' Case 3 is the most different layout. It fetches two captions through GetCaption into
			' locals, brackets a raw text in a group, writes nine titles and nine footers, and
			' builds its twelve basic buttons in two groups separated by RestorePage and
			' LayoutColumns.
			Case 3
				title = StringTable.GetString(1617726)
				count = ConstantTable2.ConstantHashValue(218)
				ReDim lines(count + ConstantTable2.ConstantHashValue(1) - 1)
				' Case 3 alone uses ConstantHashValue(584) as the first page-visibility argument.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' The caption is read into a local before the builder call. GetCaption still runs
				' before FormatCellWithValue, just as in the inline form the other cases use, so
				' call order is unchanged.
				Dim headerText As String = state.GetCaption(StringTable.GetString(1628040), "")
				' The cell uses ConstantHashValue(3624) and ConstantHashValue(115), as cases 1, 2
				' and 4 do; only the caption key differs.
				lines(ConstantTable2.ConstantHashValue(4)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3624), headerText, ConstantTable2.ConstantHashValue(115))
				lines(ConstantTable2.ConstantHashValue(164)) = state.BuildSectionText(StringTable.GetString(1649278), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(166)) = state.BuildSectionText(StringTable.GetString(1647680), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(1617896))
				lines(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1621339), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(1621416))
				lines(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetString(1621415))
				lines(ConstantTable2.ConstantHashValue(147)) = state.FormatPlain(StringTable.GetString(1621386))
				lines(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1621503), StringTable.GetString(1621494), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				lines(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1621505), StringTable.GetString(1621700), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				lines(ConstantTable2.ConstantHashValue(110)) = state.FormatPlain(StringTable.GetString(1621817))
				lines(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1621813), StringTable.GetString(1621790), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
				lines(ConstantTable2.ConstantHashValue(102)) = state.FormatPlain(StringTable.GetString(1621774))
				' The caption read here becomes the sixth argument of the typed button below,
				' where cases 0 and 1 pass a StringTable text directly. That button also ends with
				' ConstantHashValue(265) instead of 338.
				Dim buttonText As String = state.GetCaption(StringTable.GetString(1654206), "")
				' This typed button uses caption key 1654263 and lookups 3631 and 1228, none of
				' which appear in any other case.
				lines(ConstantTable2.ConstantHashValue(45)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1654263), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3631), ConstantTable2.ConstantHashValue(1228), buttonText, ConstantTable2.ConstantHashValue(265))
				' The same raw text key is written to two slots: slot ConstantHashValue(137)
				' outside a group and slot 82 inside BeginGroup and EndGroup. Only the second one
				' is built within the group.
				lines(ConstantTable2.ConstantHashValue(137)) = state.FormatRaw(StringTable.GetString(1623697))
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(82)) = state.FormatRaw(StringTable.GetString(1623697))
				state.EndGroup()
				' Both range buttons take the _RangeType from ConstantHashValue(12) and the same
				' second text and third lookup. They differ in caption and last lookup, 1187 and
				' 3632.
				lines(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1627803), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(1187))
				lines(ConstantTable2.ConstantHashValue(1)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1619669), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3632))
				' The raw text that cases 1, 2 and 4 put in slot ConstantHashValue(8) goes to slot
				' 138 here.
				lines(ConstantTable2.ConstantHashValue(138)) = state.FormatRaw(StringTable.GetString(1623786))
				lines(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1623932), StringTable.GetString(1623880), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(1226))
				' Raw key 1628262 is written to slot ConstantHashValue(328) here, rather than slot
				' 634 as in cases 2 and 4.
				lines(ConstantTable2.ConstantHashValue(328)) = state.FormatRaw(StringTable.GetString(1628262))
				' Five range buttons follow. They alternate between the _RangeType from
				' ConstantHashValue(19) and the one from ConstantHashValue(118), each type paired
				' with its own second text key and third lookup.
				lines(ConstantTable2.ConstantHashValue(113)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1607897), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3633))
				lines(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1606477), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1243))
				lines(ConstantTable2.ConstantHashValue(20)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606975), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(1224))
				lines(ConstantTable2.ConstantHashValue(19)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606564), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(3613))
				' A raw text at slot ConstantHashValue(329) comes before the last range button,
				' just as cases 2 and 4 put one at slot 104.
				lines(ConstantTable2.ConstantHashValue(329)) = state.FormatRaw(StringTable.GetString(1654129))
				lines(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1654127), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1188))
				' Case 3 starts its indents from ConstantHashValue(89), unlike every other case.
				state.SetIndents(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(111)) = state.FormatPlain(StringTable.GetString(1611679))
				lines(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(1611759), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				lines(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
				state.EndGroup()
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), lines, state)
				lines(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				lines(ConstantTable2.ConstantHashValue(209)) = state.BuildLabelC()
				lines(ConstantTable2.ConstantHashValue(218)) = state.FormatDefault()
				lines(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				lines(ConstantTable2.ConstantHashValue(118)) = state.TextHeadingC()
				lines(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(98)) = state.MakeTitle(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' In the other cases slot ConstantHashValue(213) holds raw text. Case 3 writes a
				' title there, and since it never assigns raw text to that slot, nothing is
				' overwritten.
				lines(ConstantTable2.ConstantHashValue(213)) = state.MakeTitle(StringTable.GetString(1626962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(10)) = state.MakeTitle(StringTable.GetString(1610102), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(1610137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The last three titles use keys 1624523, 1624591 and 1626300, which also caption
				' basic buttons at the end of this case. Cases 0 and 1 use two of those keys only
				' for buttons.
				lines(ConstantTable2.ConstantHashValue(114)) = state.MakeTitle(StringTable.GetString(1624523), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(119)) = state.MakeTitle(StringTable.GetString(1624591), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(109)) = state.MakeTitle(StringTable.GetString(1626300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(108)) = state.FormatPlain(StringTable.GetString(1610123))
				lines(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1610234), StringTable.GetString(1610230), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel runs with ConstantHashValue(3634) as its first argument.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3634), lines, state, ConstantTable2.ConstantHashValue(85))
				state.SetIndents(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(47)) = state.MakeFooter(StringTable.GetString(1626962), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetString(1610102), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetString(1610137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Footers at slots ConstantHashValue(76), 767 and 149 exist only in case 3. They
				' mirror the last three titles in order.
				lines(ConstantTable2.ConstantHashValue(76)) = state.MakeFooter(StringTable.GetString(1624523), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(767)) = state.MakeFooter(StringTable.GetString(1624591), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(149)) = state.MakeFooter(StringTable.GetString(1626300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(1610199))
				' The button margins use ConstantHashValue(137) as the first argument, which is
				' the slot that got the first raw text earlier in this case.
				state.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
				' The first six buttons are built after SavePage. The other six are built only
				' after RestorePage and LayoutColumns, so the two groups are built under different
				' state. Moving a button across these calls moves it into the other group.
				state.SavePage()
				lines(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610265), StringTable.GetString(1622142), ConstantTable2.ConstantHashValue(3626), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(56)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621813), StringTable.GetString(1610352), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621505), StringTable.GetString(1621416), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621503), StringTable.GetString(1621415), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				' Key 1626962 captions this button as well as the title at slot
				' ConstantHashValue(213) and a footer, and it is paired here with second text
				' 1650448.
				lines(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1626962), StringTable.GetString(1650448), ConstantTable2.ConstantHashValue(3635), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(57)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610106), StringTable.GetString(1610381), ConstantTable2.ConstantHashValue(3618), ConstantTable2.ConstantHashValue(223))
				' RestorePage is called before LayoutColumns, so the column settings come after it
				' and are not replaced by it.
				state.RestorePage()
				' The second argument is the lookup that SetMargins last received as its first
				' argument for the footers, and the third is the lookup passed to LayoutPanel and
				' SetIndents.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624056), StringTable.GetString(1622488), ConstantTable2.ConstantHashValue(3627), ConstantTable2.ConstantHashValue(223))
				' Slot ConstantHashValue(51) pairs key 1610102 with lookup 3636, the same pairing
				' case 5 uses at slot 236.
				lines(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610102), StringTable.GetString(1610371), ConstantTable2.ConstantHashValue(3636), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610137), StringTable.GetString(1610475), ConstantTable2.ConstantHashValue(3620), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(117)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624523), StringTable.GetString(1624584), ConstantTable2.ConstantHashValue(3622), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624591), StringTable.GetString(1623410), ConstantTable2.ConstantHashValue(3623), ConstantTable2.ConstantHashValue(223))
				' Slot ConstantHashValue(236) holds the button captioned 1626300, completing the
				' third key that has a title, a footer and a button.
				lines(ConstantTable2.ConstantHashValue(236)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1626300), StringTable.GetString(1626241), ConstantTable2.ConstantHashValue(3637), ConstantTable2.ConstantHashValue(223))
				' Control returns with lines holding the slots written above.
				Return
			' Case 4 follows case 2 but does not call LayoutDefault. It also changes the range
			' type and keys of the button at slot ConstantHashValue(15), adds a title at slot 113,
			' and uses key 1642127 for the last title, the last footer and the button at slot 51.
			Case 4
				title = StringTable.GetString(1617726)
				count = ConstantTable2.ConstantHashValue(218)
				ReDim lines(count + ConstantTable2.ConstantHashValue(1) - 1)
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				lines(ConstantTable2.ConstantHashValue(4)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3624), state.GetCaption(StringTable.GetString(1623493), ""), ConstantTable2.ConstantHashValue(115))
				' Section text keys 1654322 and 1654525 belong to this case alone, and the shared
				' lookup is ConstantHashValue(1361).
				lines(ConstantTable2.ConstantHashValue(164)) = state.BuildSectionText(StringTable.GetString(1654322), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(166)) = state.BuildSectionText(StringTable.GetString(1654525), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(1617896))
				lines(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1621339), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(1621416))
				lines(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetString(1621415))
				lines(ConstantTable2.ConstantHashValue(147)) = state.FormatPlain(StringTable.GetString(1621386))
				lines(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1621503), StringTable.GetString(1621494), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
				lines(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1621505), StringTable.GetString(1621700), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				lines(ConstantTable2.ConstantHashValue(110)) = state.FormatPlain(StringTable.GetString(1621817))
				lines(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1621813), StringTable.GetString(1621790), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
				lines(ConstantTable2.ConstantHashValue(102)) = state.FormatPlain(StringTable.GetString(1621774))
				lines(ConstantTable2.ConstantHashValue(213)) = state.FormatRaw(StringTable.GetString(1623697))
				' Like case 2, this uses the _RangeType from ConstantHashValue(8), but with last
				' lookup 3638 instead of 3628.
				lines(ConstantTable2.ConstantHashValue(1)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(8), _RangeType), StringTable.GetString(1619669), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3638))
				lines(ConstantTable2.ConstantHashValue(8)) = state.FormatRaw(StringTable.GetString(1623786))
				lines(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1623932), StringTable.GetString(1623880), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(1226))
				lines(ConstantTable2.ConstantHashValue(634)) = state.FormatRaw(StringTable.GetString(1628262))
				lines(ConstantTable2.ConstantHashValue(340)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1606946), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3610), ConstantTable2.ConstantHashValue(1223), StringTable.GetString(1606935), ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1606477), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1243))
				lines(ConstantTable2.ConstantHashValue(19)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(118), _RangeType), StringTable.GetString(1606564), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(2296), ConstantTable2.ConstantHashValue(3613))
				' The raw text at slot ConstantHashValue(104) uses key 1652103, and the range
				' button below uses the _RangeType from ConstantHashValue(90), which no other case
				' uses.
				lines(ConstantTable2.ConstantHashValue(104)) = state.FormatRaw(StringTable.GetString(1652103))
				lines(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(90), _RangeType), StringTable.GetString(1641966), StringTable.GetString(1623880), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3639))
				state.SetIndents(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(111)) = state.FormatPlain(StringTable.GetString(1611679))
				lines(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(1611759), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				lines(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
				state.EndGroup()
				' No LayoutDefault call sits between the separator group and this label, unlike
				' the other five cases, so the labels follow the group directly.
				lines(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				lines(ConstantTable2.ConstantHashValue(209)) = state.BuildLabelC()
				lines(ConstantTable2.ConstantHashValue(218)) = state.FormatDefault()
				lines(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				lines(ConstantTable2.ConstantHashValue(118)) = state.TextHeadingC()
				lines(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(98)) = state.MakeTitle(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(1624052), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Key 1642127 is used for this title, for the footer at slot
				' ConstantHashValue(220) and for the button at slot 51, with second text 1641417.
				lines(ConstantTable2.ConstantHashValue(10)) = state.MakeTitle(StringTable.GetString(1642127), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' This title passes ConstantHashValue(1) as its second argument where every other
				' title in this case passes ConstantHashValue(15). It has no footer to match it.
				lines(ConstantTable2.ConstantHashValue(113)) = state.MakeTitle(StringTable.GetString(1642308), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(108)) = state.FormatPlain(StringTable.GetString(1610123))
				lines(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1610234), StringTable.GetString(1610230), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel runs with ConstantHashValue(3640) as its first argument, and it is
				' the only layout-helper call in this case.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3640), lines, state, ConstantTable2.ConstantHashValue(85))
				state.SetIndents(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetString(1624052), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Six footers mirror the first six titles; the extra title at slot
				' ConstantHashValue(113) gets no footer.
				lines(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetString(1642127), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(1610199))
				state.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
				lines(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610265), StringTable.GetString(1622142), ConstantTable2.ConstantHashValue(3626), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(56)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621813), StringTable.GetString(1610352), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621505), StringTable.GetString(1621416), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621503), StringTable.GetString(1621415), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(57)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610106), StringTable.GetString(1610381), ConstantTable2.ConstantHashValue(3618), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(54)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624056), StringTable.GetString(1622488), ConstantTable2.ConstantHashValue(3627), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610137), StringTable.GetString(1610475), ConstantTable2.ConstantHashValue(3620), ConstantTable2.ConstantHashValue(223))
				' Case 4 changes only this button from case 2, using key 1642127 and lookup 3641.
				lines(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1642127), StringTable.GetString(1641417), ConstantTable2.ConstantHashValue(3641), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1624591), StringTable.GetString(1623410), ConstantTable2.ConstantHashValue(3623), ConstantTable2.ConstantHashValue(223))
				' Control returns with lines holding the slots written above.
				Return
			' Case 5 builds its titles, its footers and its basic buttons in two column groups
			' each, using the same call sequence every time. It also changes the header cell,
			' several range buttons and most button keys compared with case 0, which it otherwise
			' resembles.
			Case 5
				title = StringTable.GetString(1617726)
				count = ConstantTable2.ConstantHashValue(218)
				ReDim lines(count + ConstantTable2.ConstantHashValue(1) - 1)
				' Case 5 alone uses ConstantHashValue(507) as the first page-visibility argument.
				state.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
				' Caption key 1665573, lookup 3642 and final lookup ConstantHashValue(37) belong
				' to case 5; every other case ends this call with ConstantHashValue(115).
				lines(ConstantTable2.ConstantHashValue(4)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3642), state.GetCaption(StringTable.GetString(1665573), ""), ConstantTable2.ConstantHashValue(37))
				lines(ConstantTable2.ConstantHashValue(164)) = state.BuildSectionText(StringTable.GetString(1670645), ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(166)) = state.BuildSectionText(StringTable.GetString(1670736), ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
				lines(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(1617896))
				lines(ConstantTable2.ConstantHashValue(18)) = state.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1621339), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(3551), "", ConstantTable2.ConstantHashValue(338))
				lines(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(1621416))
				lines(ConstantTable2.ConstantHashValue(21)) = state.FormatPlain(StringTable.GetString(1621415))
				lines(ConstantTable2.ConstantHashValue(147)) = state.FormatPlain(StringTable.GetString(1621386))
				' Of all six cases, only this first range button changes its last lookup, to
				' ConstantHashValue(3643) instead of 175.
				lines(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1621503), StringTable.GetString(1621494), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3643))
				lines(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1621505), StringTable.GetString(1621700), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
				lines(ConstantTable2.ConstantHashValue(110)) = state.FormatPlain(StringTable.GetString(1621817))
				lines(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1621813), StringTable.GetString(1621790), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
				lines(ConstantTable2.ConstantHashValue(102)) = state.FormatPlain(StringTable.GetString(1621774))
				' The raw text in slot ConstantHashValue(213) uses key 1670004, which no other
				' case uses.
				lines(ConstantTable2.ConstantHashValue(213)) = state.FormatRaw(StringTable.GetString(1670004))
				lines(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1669982), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(3644))
				lines(ConstantTable2.ConstantHashValue(1)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), _RangeType), StringTable.GetString(1670041), StringTable.GetString(1621941), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(3645))
				lines(ConstantTable2.ConstantHashValue(8)) = state.FormatRaw(StringTable.GetString(1619734))
				' Four range buttons of the _RangeType from ConstantHashValue(19) follow, all
				' sharing second text 1608009 and third lookup 1031. They are told apart by
				' caption, slot and last lookup.
				lines(ConstantTable2.ConstantHashValue(26)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1607897), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3612))
				lines(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1606477), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(1243))
				lines(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1611614), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3614))
				lines(ConstantTable2.ConstantHashValue(20)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(1666114), StringTable.GetString(1608009), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(3646))
				' The raw text at slot ConstantHashValue(173) comes before two range buttons of
				' the _RangeType from ConstantHashValue(111). Those two share second text 1646050
				' and differ in caption and last lookup.
				lines(ConstantTable2.ConstantHashValue(173)) = state.FormatRaw(StringTable.GetString(1639204))
				lines(ConstantTable2.ConstantHashValue(810)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(1645994), StringTable.GetString(1646050), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3647))
				lines(ConstantTable2.ConstantHashValue(14)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(1646054), StringTable.GetString(1646050), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3648))
				state.SetIndents(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(111)) = state.FormatPlain(StringTable.GetString(1611679))
				lines(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(1611759), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
				lines(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
				state.BeginGroup()
				lines(ConstantTable2.ConstantHashValue(16)) = state.BuildSeparator()
				state.EndGroup()
				PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), lines, state)
				lines(ConstantTable2.ConstantHashValue(11)) = state.BuildLabelA()
				lines(ConstantTable2.ConstantHashValue(209)) = state.BuildLabelC()
				lines(ConstantTable2.ConstantHashValue(218)) = state.FormatDefault()
				lines(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
				lines(ConstantTable2.ConstantHashValue(118)) = state.TextHeadingC()
				' From here the titles are built in two groups. The first group follows SavePage.
				' The second follows BackupPage(True), RestorePage and LayoutColumns, and
				' RestoreBackup(True) comes after it. The footers repeat this sequence below, and
				' the buttons repeat it except for the final RestoreBackup.
				state.SavePage()
				lines(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' This title passes ConstantHashValue(12) as its second argument, the only case-5
				' title that does not pass ConstantHashValue(15). It has no matching footer.
				lines(ConstantTable2.ConstantHashValue(45)) = state.MakeTitle(StringTable.GetString(1666580), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(98)) = state.MakeTitle(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(1609788), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(107)) = state.MakeTitle(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(1624056), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' BackupPage receives a Boolean built by comparing a lookup with zero, as
				' RestoreBackup does further down.
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				' The title columns use ConstantHashValue(306) as the first argument, the footers
				' use 158 and the buttons use 1290. The third argument, 206 or 309, is the second
				' value most recently passed to SetIndents or SetMargins.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(206))
				' The second title group starts at slot ConstantHashValue(356), a slot no other
				' case writes.
				lines(ConstantTable2.ConstantHashValue(356)) = state.MakeTitle(StringTable.GetString(1610102), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(1610137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(10)) = state.MakeTitle(StringTable.GetString(1610134), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' Keys 1639806 and 1639772 belong to case 5 and each has a footer. Key 1639772
				' also captions the last basic button.
				lines(ConstantTable2.ConstantHashValue(198)) = state.MakeTitle(StringTable.GetString(1639806), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(199)) = state.MakeTitle(StringTable.GetString(1639772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' RestoreBackup closes the title groups before the plain text and the full-height
				' button. Those rows are therefore built after both groups.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				lines(ConstantTable2.ConstantHashValue(108)) = state.FormatPlain(StringTable.GetString(1610123))
				lines(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1610234), StringTable.GetString(1610230), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
				' LayoutPanel runs with ConstantHashValue(3649) as its first argument, after the
				' two title groups have been closed.
				PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3649), lines, state, ConstantTable2.ConstantHashValue(85))
				state.SetIndents(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
				lines(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
				state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
				' Here SavePage comes after SetMargins, so the margin change precedes the saved
				' point. In the button block below the order is reversed.
				state.SavePage()
				lines(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(1621503), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(212)) = state.MakeFooter(StringTable.GetString(1621505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(47)) = state.MakeFooter(StringTable.GetString(1609788), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(524)) = state.MakeFooter(StringTable.GetString(1610106), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' The fifth footer goes to slot ConstantHashValue(249) rather than slot 46, which
				' case 5 gives to the footer for key 1639806.
				lines(ConstantTable2.ConstantHashValue(249)) = state.MakeFooter(StringTable.GetString(1610102), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				' The footer columns use ConstantHashValue(158) as the first argument, with the
				' same second and third lookups as the title columns.
				state.LayoutColumns(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(206))
				lines(ConstantTable2.ConstantHashValue(44)) = state.MakeFooter(StringTable.GetString(1610137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(220)) = state.MakeFooter(StringTable.GetString(1610134), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(46)) = state.MakeFooter(StringTable.GetString(1639806), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				lines(ConstantTable2.ConstantHashValue(221)) = state.MakeFooter(StringTable.GetString(1639772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
				' RestoreBackup ends the footer groups before the plain text below.
				state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
				lines(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(1610199))
				' SavePage runs before the button margins are set. The margin change therefore
				' falls inside the saved section, unlike in the footer block.
				state.SavePage()
				state.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
				' Most buttons in this first group use case-5 keys: caption 1644660 with second
				' text 1643316 and lookup 3650, and captions 1666818 and 1621505 with new second
				' texts.
				lines(ConstantTable2.ConstantHashValue(85)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1644660), StringTable.GetString(1643316), ConstantTable2.ConstantHashValue(3650), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(56)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1666818), StringTable.GetString(1610352), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(58)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621505), StringTable.GetString(1665112), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(115)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1621503), StringTable.GetString(1621415), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(59)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1609788), StringTable.GetString(1610341), ConstantTable2.ConstantHashValue(3617), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(57)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610106), StringTable.GetString(1610381), ConstantTable2.ConstantHashValue(3618), ConstantTable2.ConstantHashValue(223))
				' This split matches the title and footer blocks: BackupPage, RestorePage, then
				' LayoutColumns with the button column lookups.
				state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
				state.RestorePage()
				state.LayoutColumns(ConstantTable2.ConstantHashValue(1290), ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(309))
				' The second button group starts at slot ConstantHashValue(236), with the same key
				' and lookup that case 3 puts at slot 51.
				lines(ConstantTable2.ConstantHashValue(236)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610102), StringTable.GetString(1610371), ConstantTable2.ConstantHashValue(3636), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(55)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610137), StringTable.GetString(1610475), ConstantTable2.ConstantHashValue(3620), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(51)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1610134), StringTable.GetString(1610456), ConstantTable2.ConstantHashValue(3621), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(60)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1669818), StringTable.GetString(1669893), ConstantTable2.ConstantHashValue(3651), ConstantTable2.ConstantHashValue(223))
				lines(ConstantTable2.ConstantHashValue(116)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1670081), StringTable.GetString(1668142), ConstantTable2.ConstantHashValue(3652), ConstantTable2.ConstantHashValue(223))
				' The button block ends without a RestoreBackup call, unlike the title and footer
				' blocks. No Return follows either, which makes no difference because a Select
				' Case ends here and does not fall into Case Else.
				lines(ConstantTable2.ConstantHashValue(117)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1639772), StringTable.GetString(1657162), ConstantTable2.ConstantHashValue(3653), ConstantTable2.ConstantHashValue(223))
			' Any other relative id ends up here, and the Sub returns without touching title,
			' count, lines or state. A caller therefore cannot tell an unknown id from a handled
			' one by the outputs alone, except by finding lines still holding the array it passed.
			Case Else
				Return
		End Select
	End Sub
End Module
