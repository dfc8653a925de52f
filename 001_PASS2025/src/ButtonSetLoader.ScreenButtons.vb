Imports PASS_2025.Enums

''' <summary>
''' Builds the button set for each screen of the power and sample size tool. Every handled screen
''' follows one pattern. It writes the FormatPlain text, then calls SavePage and SetMargins and
''' builds a first group of buttons. Most screens then call RestorePage and LayoutColumns and build
''' a second group, and some add buttons that depend on the variant.
''' </summary>
Friend Module ButtonSetLoader

	''' <summary>
	''' Writes button texts into fixed slots of buttons for one screen. Only screens 0 to 9 and 19
	''' have a case. Any other screen value returns without touching buttons or panel. variant is
	''' read only in screens 0 to 3, 6 to 9 and 19; screens 4 and 5 give the same result for every
	''' variant. buttons must already be allocated and long enough for every ConstantHashValue index
	''' used. A Nothing array throws on the first write. An index past the end throws
	''' IndexOutOfRangeException, and the slots written before it keep their new values. Slots that
	''' the chosen screen and variant do not write keep their old contents. A caller that reuses one
	''' array across screens therefore sees leftovers unless it clears the array first. buttons is
	''' passed ByRef but never reassigned here; only its elements change. If PanelState is a
	''' structure, panel must stay ByRef. Otherwise SavePage, SetMargins, RestorePage and
	''' LayoutColumns would act on a copy, and the caller would never see their effect.
	''' </summary>
	Public Sub BuildScreen(ByVal screen As Integer, ByVal [variant] As Integer, ByRef buttons As String(), ByRef panel As PanelLayoutHelper.PanelState)

		' Select Case runs only the first Case that matches screen and has no fall-through and no
		' Case Else. Each block therefore repeats the full sequence of FormatPlain, SavePage and
		' SetMargins instead of sharing it. Screens 10 to 18 have no block, and screen 19 is
		' reached only through its own Case. A step meant for every screen must be added to each
		' of the ten blocks.
		Select Case screen
			' Worked count for screen 0: one FormatPlain write, then nine buttons before
			' RestorePage, in slots ConstantHashValue(85), (57), (56), (58), (59), (261), (115),
			' (54) and (55). Eight more follow LayoutColumns, from (51) to (238). That makes 18
			' slots for variant 0 and 19 for variants 1 to 7, which add (526).
			Case 0
				' Every screen writes the same FormatPlain text into this slot as its first step.
				' This slot is filled before SavePage, ahead of any margin or column setting.
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				' Every screen calls SavePage before SetMargins. The buttons from here up to
				' RestorePage are built with the margins set on the next line. Each
				' BuildButtonBasic call runs on the same panel. Moving a call across SavePage,
				' SetMargins, RestorePage or LayoutColumns therefore changes which of those calls
				' precede it.
				panel.SavePage()
				' Screens 0 to 4 and 19 pass ConstantHashValue(115) as the first margin argument.
				' Screens 6 and 8 pass (116), screens 7 and 9 pass (262), and screen 5 passes
				' (85). The second argument is ConstantHashValue(309) in every screen, so only the
				' first argument separates the margin settings.
				panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
				' Every button in this module passes ConstantHashValue(7) as the button type and
				' ConstantHashValue(223) as the last argument. Only the two strings and the fourth
				' argument vary from button to button.
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3888), ConstantTable2.ConstantHashValue(223))
				' The ConstantHashValue(57) and ConstantHashValue(56) buttons are built with
				' identical arguments in every screen.
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				' Screens 0 to 5 and 19 build the ConstantHashValue(58) button with exactly these
				' arguments, and only screens 6 to 9 use another one. Editing this call changes
				' screen 0 alone. A change meant for all seven screens must be repeated in six
				' more blocks.
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				' Screens 0 to 3 and 19 build this ConstantHashValue(59) button with identical
				' arguments. Screen 4 writes the slot with strings and a fourth argument of its
				' own. Screen 5 never writes it, so after a screen 5 call the slot still holds
				' whatever an earlier call left there.
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335629), StringTable.GetString(2341905), ConstantTable2.ConstantHashValue(3889), ConstantTable2.ConstantHashValue(223))
				' The ConstantHashValue(261) button is identical in screens 0 to 3 and 19. Screens
				' 6 and 8 share a second version. Screens 7 and 9 share a third, which differs
				' from the second only in its second string. Screens 4 and 5 do not write this
				' slot.
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341908), StringTable.GetString(2341987), ConstantTable2.ConstantHashValue(3890), ConstantTable2.ConstantHashValue(223))
				' Screen 6 builds these three buttons with the same arguments, but after its
				' RestorePage, so there they belong to the second group.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314711), StringTable.GetString(2314798), ConstantTable2.ConstantHashValue(3891), ConstantTable2.ConstantHashValue(223))
				' Where slots (54) and (55) are built depends on the screen. Screens 0 to 3, 5 and
				' 19 build them before RestorePage, screens 6 to 9 build them after LayoutColumns,
				' and screen 4 never writes them.
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314916), StringTable.GetString(2314977), ConstantTable2.ConstantHashValue(3892), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314773), StringTable.GetString(2314856), ConstantTable2.ConstantHashValue(3893), ConstantTable2.ConstantHashValue(223))
				' In every screen that calls it, RestorePage directly follows the last first-group
				' button and directly precedes LayoutColumns. No screen builds a button between
				' these two calls.
				panel.RestorePage()
				' The last argument, ConstantHashValue(309), matches the second SetMargins
				' argument in every screen. The first argument is ConstantHashValue(573) in all
				' screens except 7 and 9, which use 2042. The middle argument differs per screen:
				' 340 here and in screen 3, 146 in screen 1, 94 in screens 2 and 19, 303 in
				' screens 6 and 8, 149 in screen 7 and 95 in screen 9.
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(340), ConstantTable2.ConstantHashValue(309))
				' From here to ConstantHashValue(238), screen 6 builds the same eight buttons with
				' the same arguments in its second group.
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334934), StringTable.GetString(2335034), ConstantTable2.ConstantHashValue(3894), ConstantTable2.ConstantHashValue(223))
				' Slot ConstantHashValue(60) and the six slots after it, (116), (11), (117),
				' (236), (233) and (238), are written after LayoutColumns in every screen that has
				' a second group: screens 0 to 3, 6 to 9 and 19. Screens 4 and 5 never write any
				' of the seven.
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315120), StringTable.GetString(2315205), ConstantTable2.ConstantHashValue(3895), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2336743), StringTable.GetString(2334831), ConstantTable2.ConstantHashValue(3896), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335015), StringTable.GetString(2334997), ConstantTable2.ConstantHashValue(3897), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2337919), StringTable.GetString(2336758), ConstantTable2.ConstantHashValue(3898), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314855), StringTable.GetString(2314821), ConstantTable2.ConstantHashValue(3899), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315022), StringTable.GetString(2315132), ConstantTable2.ConstantHashValue(3900), ConstantTable2.ConstantHashValue(223))
				' ConstantHashValue(238) is the last fixed button in every screen that writes it.
				' In screens 0 to 3 and 19 the variant step comes after it. In screens 6 to 9 the
				' variant step has already run before RestorePage, so this call ends the block.
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341958), StringTable.GetString(2342052), ConstantTable2.ConstantHashValue(3901), ConstantTable2.ConstantHashValue(223))
				' Each listed variant writes only the ConstantHashValue(526) slot, with its own
				' strings and fourth argument. Variant 0 and any value outside 1 to 7 leave that
				' slot as the caller had it.
				Select Case [variant]
					' Worked example: screen 0 with variant 3 builds slot ConstantHashValue(526)
					' from string ids 2326755 and 2326751, with fourth argument
					' ConstantHashValue(1451), after all 17 fixed buttons. With variant 8, no Case
					' matches and the call ends after the (238) button.
					Case 1
						' The second string and fourth argument used here, 2342138 and
						' ConstantHashValue(3736), reappear in screen 6's variant 1 button in slot
						' (525). That button differs only in its first string.
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2342044), StringTable.GetString(2342138), ConstantTable2.ConstantHashValue(3736), ConstantTable2.ConstantHashValue(223))
					Case 2
						' The second string here, 2339228, is reused by screen 1's variant 4
						' button in (218) and by screen 6's variant 5 and 7 buttons in (525). Each
						' of those pairs it with the first string 2348134 and its own fourth
						' argument.
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2339096), StringTable.GetString(2339228), ConstantTable2.ConstantHashValue(3717), ConstantTable2.ConstantHashValue(223))
					Case 3
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2326755), StringTable.GetString(2326751), ConstantTable2.ConstantHashValue(1451), ConstantTable2.ConstantHashValue(223))
					Case 4
						' The same two strings build screen 1's ConstantHashValue(49) button for
						' its variant 3. There the fourth argument is ConstantHashValue(3664)
						' instead of (3739).
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2327035), StringTable.GetString(2327085), ConstantTable2.ConstantHashValue(3739), ConstantTable2.ConstantHashValue(223))
					Case 5
						' The same two strings build screen 1's ConstantHashValue(49) button for
						' both its variants 5 and 6. There the fourth argument is
						' ConstantHashValue(3608) instead of (3699).
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2327076), StringTable.GetString(2327064), ConstantTable2.ConstantHashValue(3699), ConstantTable2.ConstantHashValue(223))
					Case 6
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2327149), StringTable.GetString(2332201), ConstantTable2.ConstantHashValue(3700), ConstantTable2.ConstantHashValue(223))
					Case 7
						' This call matches screen 3's variant 1 call argument for argument and
						' writes to the same slot. Screen 0 variant 7 and screen 3 variant 1
						' therefore make the same BuildButtonBasic call for (526).
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2332337), StringTable.GetString(2332390), ConstantTable2.ConstantHashValue(3563), ConstantTable2.ConstantHashValue(223))
				End Select

			' Screen 1 writes the same set of slots as screen 0 but builds (51) before
			' RestorePage, which gives ten buttons in the first group and seven in the second.
			' Only the (57) to (261) calls match screen 0's. The (85) call keeps screen 0's
			' strings but passes ConstantHashValue(3902), and every later fixed button has
			' arguments of its own.
			Case 1
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
				' Every screen builds ConstantHashValue(85) with first string 2315069. Screens 0,
				' 1, 3 and 6 to 9 pair it with second string 2315042. The fourth argument is
				' ConstantHashValue(3888) only in screens 0 and 6 to 8, so this slot differs
				' between screens mostly through its fourth argument.
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3902), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335629), StringTable.GetString(2341905), ConstantTable2.ConstantHashValue(3889), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341908), StringTable.GetString(2341987), ConstantTable2.ConstantHashValue(3890), ConstantTable2.ConstantHashValue(223))
				' Screen 7 builds the same four buttons, up to ConstantHashValue(51), with the
				' same arguments. It places them in its second group after RestorePage instead of
				' here.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2352490), StringTable.GetString(2352472), ConstantTable2.ConstantHashValue(3903), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2355731), StringTable.GetString(2343442), ConstantTable2.ConstantHashValue(3904), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2332383), StringTable.GetString(2332375), ConstantTable2.ConstantHashValue(3905), ConstantTable2.ConstantHashValue(223))
				' Where the (51) button is built depends on the screen. Screens 1, 2, 5 and 19
				' build it before RestorePage (screen 5 has no RestorePage at all), screens 0, 3
				' and 6 to 9 build it after LayoutColumns, and screen 4 never writes it.
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2354046), StringTable.GetString(2354038), ConstantTable2.ConstantHashValue(3906), ConstantTable2.ConstantHashValue(223))
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
				' Screen 7's second group repeats these seven buttons call for call.
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2331047), StringTable.GetString(2353966), ConstantTable2.ConstantHashValue(3907), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2354015), StringTable.GetString(2353987), ConstantTable2.ConstantHashValue(3908), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2352412), StringTable.GetString(2352505), ConstantTable2.ConstantHashValue(3909), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2343588), StringTable.GetString(2349434), ConstantTable2.ConstantHashValue(3910), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2343522), StringTable.GetString(2343605), ConstantTable2.ConstantHashValue(3911), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2354103), StringTable.GetString(2354145), ConstantTable2.ConstantHashValue(3912), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2352460), StringTable.GetString(2352548), ConstantTable2.ConstantHashValue(3913), ConstantTable2.ConstantHashValue(223))
				' Variants 0 to 7 all build one and the same button at ConstantHashValue(527);
				' variants 8 to 11 build a different one there. Variants 1 to 7 put their second
				' and third extras in the ConstantHashValue(218) and ConstantHashValue(49) slots.
				' Variants 9 to 11 use ConstantHashValue(728) or ConstantHashValue(729) instead,
				' so the set of filled slots depends on the variant range. Values outside 0 to 11
				' add nothing, and those slots keep their old contents.
				Select Case [variant]
					' Worked example for screen 1: variant 6 writes three slots, (527), (218) and
					' (49). Variant 5 writes (527) and (49) but leaves (218) alone. Variant 8
					' writes only (527), with a different button from variants 0 to 7. Variant 12
					' writes nothing.
					Case 0
						' Each of cases 0 to 7 repeats this exact call, so changing the (527)
						' button for those variants means editing eight lines. Cases 8 to 11
						' repeat their own version of the call four times.
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
					Case 1
						' Slot (218) gets a different button for each of variants 1, 2, 3, 4 and
						' 6, since no two of them share a fourth argument. Variants 0, 5 and 7
						' leave the slot alone.
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						' Variant 9 writes this same call, strings 2349556 and 2349532 with
						' ConstantHashValue(3915), into slot (728) instead. Screens 7 and 9 use
						' the same two strings for their variant 2 button in (525), with
						' ConstantHashValue(3736).
						buttons(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349556), StringTable.GetString(2349532), ConstantTable2.ConstantHashValue(3915), ConstantTable2.ConstantHashValue(223))
					Case 2
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						' Variant 10 writes this same call into (728). Screens 7 and 9 use its two
						' strings for their variant 3 button in (525), with
						' ConstantHashValue(3081).
						buttons(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349520), StringTable.GetString(2349524), ConstantTable2.ConstantHashValue(3916), ConstantTable2.ConstantHashValue(223))
					Case 3
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349586), StringTable.GetString(2349753), ConstantTable2.ConstantHashValue(3663), ConstantTable2.ConstantHashValue(223))
						' Variants 3 and 7 both pass ConstantHashValue(3664) to slot (49), each
						' with its own strings. Variants 5 and 6 make one identical call for (49),
						' with ConstantHashValue(3608).
						buttons(ConstantTable2.ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2327035), StringTable.GetString(2327085), ConstantTable2.ConstantHashValue(3664), ConstantTable2.ConstantHashValue(223))
					Case 4
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348134), StringTable.GetString(2339228), ConstantTable2.ConstantHashValue(3917), ConstantTable2.ConstantHashValue(223))
					Case 5
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2327076), StringTable.GetString(2327064), ConstantTable2.ConstantHashValue(3608), ConstantTable2.ConstantHashValue(223))
					Case 6
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348530), StringTable.GetString(2348534), ConstantTable2.ConstantHashValue(3918), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2327076), StringTable.GetString(2327064), ConstantTable2.ConstantHashValue(3608), ConstantTable2.ConstantHashValue(223))
					Case 7
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349412), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3914), ConstantTable2.ConstantHashValue(223))
						' Variant 11 writes this exact call into slot (729) instead. Screens 7 and
						' 9 make the same call, strings and fourth argument alike, for their
						' variant 4 button in (525).
						buttons(ConstantTable2.ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348480), StringTable.GetString(2348546), ConstantTable2.ConstantHashValue(3664), ConstantTable2.ConstantHashValue(223))
					Case 8
						' From variant 8 on, (527) gets a different button: strings 2348657 and
						' 2348632 with ConstantHashValue(3614). Its second string also appears in
						' the ConstantHashValue(58) button of screens 6 to 9.
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348657), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3614), ConstantTable2.ConstantHashValue(223))
					Case 9
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348657), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3614), ConstantTable2.ConstantHashValue(223))
						' Variants 9 to 11 never write (218) or (49). A caller that runs variant 3
						' and then variant 9 on the same array therefore keeps variant 3's (218)
						' and (49) buttons next to the new (728) one.
						buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349556), StringTable.GetString(2349532), ConstantTable2.ConstantHashValue(3915), ConstantTable2.ConstantHashValue(223))
					Case 10
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348657), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3614), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349520), StringTable.GetString(2349524), ConstantTable2.ConstantHashValue(3916), ConstantTable2.ConstantHashValue(223))
					Case 11
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348657), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3614), ConstantTable2.ConstantHashValue(223))
						' Only variant 11 writes slot (729), and only variants 9 and 10 write
						' (728). No other screen or variant in this method touches either slot.
						buttons(ConstantTable2.ConstantHashValue(729)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348480), StringTable.GetString(2348546), ConstantTable2.ConstantHashValue(3664), ConstantTable2.ConstantHashValue(223))
				End Select

			' Screen 19 repeats this screen call for call: the same margins, the same column
			' layout, the same buttons and the same variant extras. An edit here is not carried
			' over to screen 19, and the reverse also holds.
			Case 2
				' Screen 2 writes 17 fixed slots for every variant: the FormatPlain slot, nine
				' first-group buttons and seven second-group buttons. It never writes
				' ConstantHashValue(115), so that slot keeps whatever an earlier call put there.
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
				' The (85) button here and in screen 19 pairs the common first string with second
				' string 2348686 and ConstantHashValue(3639). No other screen uses that
				' combination.
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2348686), ConstantTable2.ConstantHashValue(3639), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335629), StringTable.GetString(2341905), ConstantTable2.ConstantHashValue(3889), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341908), StringTable.GetString(2341987), ConstantTable2.ConstantHashValue(3890), ConstantTable2.ConstantHashValue(223))
				' Screen 9 builds these three buttons with the same arguments, but after its
				' RestorePage.
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2347071), StringTable.GetString(2347025), ConstantTable2.ConstantHashValue(3638), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2347031), StringTable.GetString(2368458), ConstantTable2.ConstantHashValue(3644), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374716), StringTable.GetString(2374673), ConstantTable2.ConstantHashValue(3645), ConstantTable2.ConstantHashValue(223))
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(309))
				' Screen 9's second group repeats these seven buttons call for call.
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374783), StringTable.GetString(2374729), ConstantTable2.ConstantHashValue(3646), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374911), StringTable.GetString(2374894), ConstantTable2.ConstantHashValue(3647), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374874), StringTable.GetString(2374859), ConstantTable2.ConstantHashValue(3648), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374968), StringTable.GetString(2374952), ConstantTable2.ConstantHashValue(3643), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374988), StringTable.GetString(2374978), ConstantTable2.ConstantHashValue(3552), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375106), StringTable.GetString(2375226), ConstantTable2.ConstantHashValue(3553), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375219), StringTable.GetString(2375289), ConstantTable2.ConstantHashValue(3554), ConstantTable2.ConstantHashValue(223))
				' All four listed variants build the same ConstantHashValue(527) button. Variants
				' 1 to 3 also fill ConstantHashValue(526) with identical strings; only the fourth
				' argument differs (3558, 3560, 3561). Any other value adds nothing.
				Select Case [variant]
					' Worked example: variant 2 writes (526) with ConstantHashValue(3560) and then
					' writes (527). Variant 0 writes only (527). Variant 4 writes neither, so a
					' variant 4 call after a variant 2 call on the same array leaves variant 2's
					' (526) and (527) buttons in place.
					Case 0
						' Screen 9 builds its (1146) button with this call's second string,
						' 2375273, and fourth argument, ConstantHashValue(3628), but with a
						' different first string.
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
					Case 1
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3558), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
					Case 2
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3560), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
					Case 3
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3561), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
				End Select

			' Screen 3 writes the same slots as screen 0, in the same order and on the same side
			' of RestorePage, and passes the same SetMargins and LayoutColumns arguments. It
			' writes 18 fixed slots, plus (526) for variants 1 and 2 only.
			Case 3
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
				' Screen 3 reuses screen 0's slots. For all buttons except ConstantHashValue(85),
				' it also reuses screen 0's second strings and fourth arguments. Mostly only the
				' first string differs, while ConstantHashValue(85) keeps the strings and differs
				' in the fourth argument.
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3919), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335629), StringTable.GetString(2341905), ConstantTable2.ConstantHashValue(3889), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341908), StringTable.GetString(2341987), ConstantTable2.ConstantHashValue(3890), ConstantTable2.ConstantHashValue(223))
				' Screen 8 builds these three buttons with the same arguments, but after its
				' RestorePage.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2373848), StringTable.GetString(2314798), ConstantTable2.ConstantHashValue(3891), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374376), StringTable.GetString(2314977), ConstantTable2.ConstantHashValue(3892), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2359531), StringTable.GetString(2314856), ConstantTable2.ConstantHashValue(3893), ConstantTable2.ConstantHashValue(223))
				panel.RestorePage()
				' This call is identical to screen 0's LayoutColumns call, so both screens lay out
				' their second groups with the same three arguments.
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(340), ConstantTable2.ConstantHashValue(309))
				' Screen 8's second group repeats this button and the seven that follow, call for
				' call.
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2359501), StringTable.GetString(2335034), ConstantTable2.ConstantHashValue(3894), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2367385), StringTable.GetString(2315205), ConstantTable2.ConstantHashValue(3895), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2367454), StringTable.GetString(2334831), ConstantTable2.ConstantHashValue(3896), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2363772), StringTable.GetString(2334997), ConstantTable2.ConstantHashValue(3897), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2363734), StringTable.GetString(2336758), ConstantTable2.ConstantHashValue(3898), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2363889), StringTable.GetString(2314821), ConstantTable2.ConstantHashValue(3899), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2386077), StringTable.GetString(2315132), ConstantTable2.ConstantHashValue(3900), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2386173), StringTable.GetString(2342052), ConstantTable2.ConstantHashValue(3901), ConstantTable2.ConstantHashValue(223))
				' Only variants 1 and 2 add a button. Both use the same two strings and differ
				' only in the fourth argument, ConstantHashValue(3563) against
				' ConstantHashValue(3920). Any other value leaves ConstantHashValue(526)
				' untouched.
				Select Case [variant]
					' Worked example: variant 2 on screen 3 writes (526) with
					' ConstantHashValue(3920), a fourth argument used nowhere else in this method.
					' Variant 3, which adds a button on screen 0, adds nothing here.
					Case 1
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2332337), StringTable.GetString(2332390), ConstantTable2.ConstantHashValue(3563), ConstantTable2.ConstantHashValue(223))
					Case 2
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2332337), StringTable.GetString(2332390), ConstantTable2.ConstantHashValue(3920), ConstantTable2.ConstantHashValue(223))
				End Select

			' Screens 4 and 5 end after the first group. Neither calls RestorePage or
			' LayoutColumns, so every button of these screens is built after SetMargins. Neither
			' reads variant. Screen 4 writes only six slots after the FormatPlain one, so slots
			' such as ConstantHashValue(261), (54), (55) and (51) keep their previous contents.
			Case 4
				' Screen 4 is the shortest block: seven writes in all, with no second group and no
				' variant step.
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
				' Screens 4 and 5 both pass ConstantHashValue(3156) for the (85) button, a fourth
				' argument no other screen uses there. The two screens still differ in the second
				' string.
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2386479), ConstantTable2.ConstantHashValue(3156), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				' This (59) button, strings 2386578 and 2386664 with ConstantHashValue(3600), is
				' used by no other screen.
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2386578), StringTable.GetString(2386664), ConstantTable2.ConstantHashValue(3600), ConstantTable2.ConstantHashValue(223))
				' This (115) button shares its second string, 2391276, and its fourth argument,
				' ConstantHashValue(3595), with screen 5's. Only the first string differs.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2391194), StringTable.GetString(2391276), ConstantTable2.ConstantHashValue(3595), ConstantTable2.ConstantHashValue(223))

			' Like screen 4, this screen has no second group and ignores variant. It is the only
			' screen whose first SetMargins argument is ConstantHashValue(85); the others use 115,
			' 116 or 262. It leaves the ConstantHashValue(59) and (261) slots unwritten.
			Case 5
				' Screen 5 writes nine slots, the FormatPlain slot and eight buttons, all after
				' SetMargins. Its (54), (55) and (51) buttons use strings and fourth arguments
				' that no other screen shares.
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2391357), ConstantTable2.ConstantHashValue(3156), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2391587), StringTable.GetString(2391276), ConstantTable2.ConstantHashValue(3595), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2391805), StringTable.GetString(2391888), ConstantTable2.ConstantHashValue(3103), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2391878), StringTable.GetString(2391970), ConstantTable2.ConstantHashValue(3161), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2391975), StringTable.GetString(2391947), ConstantTable2.ConstantHashValue(3162), ConstantTable2.ConstantHashValue(223))

			' Screen 6 writes 20 slots when no variant case matches, as with variants 0 and 6. It
			' writes 21 for variants 1 to 5 and 7, which add (525). Its first group holds eight
			' fixed buttons and its second group eleven.
			Case 6
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				' Screens 6 and 8 share this margin setting and the same first group, except that
				' screen 8 replaces the variant Select below with one conditional pair of buttons.
				panel.SetMargins(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(309))
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3888), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				' Screens 6 to 9 share this ConstantHashValue(58) button and the
				' ConstantHashValue(59) button that follows. Screens 0 to 3 and 19 use different
				' arguments in these slots.
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2392058), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3515), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2390582), StringTable.GetString(2390643), ConstantTable2.ConstantHashValue(3080), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376038), StringTable.GetString(2376001), ConstantTable2.ConstantHashValue(3083), ConstantTable2.ConstantHashValue(223))
				' Screens 6 to 9 build the ConstantHashValue(526) and ConstantHashValue(527)
				' buttons unconditionally. In screens 0 to 3 and 19, those slots are filled only
				' through the variant Select.
				buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376106), StringTable.GetString(2376078), ConstantTable2.ConstantHashValue(3506), ConstantTable2.ConstantHashValue(223))
				' Screens 7, 8 and 9 make this exact (527) call. In each of screens 6 to 9 it is
				' the last fixed button before the variant step.
				buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376309), StringTable.GetString(2376287), ConstantTable2.ConstantHashValue(2227), ConstantTable2.ConstantHashValue(223))
				'dole
				Select Case [variant]
					' Variant 6 has no case here, so it adds no ConstantHashValue(525) button. The
					' same holds for variant 0 and any value outside 1 to 5 and 7.
					Case 1
						' Variants 1 and 2 pass the same two strings and differ only in the fourth
						' argument. Variants 5 and 7 likewise differ only in the fourth argument.
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376278), StringTable.GetString(2342138), ConstantTable2.ConstantHashValue(3736), ConstantTable2.ConstantHashValue(223))
					Case 2
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376278), StringTable.GetString(2342138), ConstantTable2.ConstantHashValue(3081), ConstantTable2.ConstantHashValue(223))
					Case 3
						' The variant 3 and variant 4 buttons here each use strings and a fourth
						' argument found nowhere else in this method.
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376582), StringTable.GetString(2382856), ConstantTable2.ConstantHashValue(3921), ConstantTable2.ConstantHashValue(223))
					Case 4
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2382956), StringTable.GetString(2382949), ConstantTable2.ConstantHashValue(1740), ConstantTable2.ConstantHashValue(223))
					Case 5
						' Variants 5 and 7 use the strings of screen 1's variant 4 button in
						' (218). Their fourth arguments, ConstantHashValue(3509) here and (3508)
						' for variant 7, differ from that button's (3917).
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348134), StringTable.GetString(2339228), ConstantTable2.ConstantHashValue(3509), ConstantTable2.ConstantHashValue(223))
					Case 7
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348134), StringTable.GetString(2339228), ConstantTable2.ConstantHashValue(3508), ConstantTable2.ConstantHashValue(223))
				End Select
				' In screens 6 to 9, the variant buttons come before RestorePage, so they are
				' built under this screen's SetMargins setting. In screens 0 to 3 and 19, the
				' variant buttons are built after LayoutColumns. Moving the Select across
				' RestorePage changes which group the extra button joins.
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
				' These eleven buttons match screen 0's ConstantHashValue(115) to
				' ConstantHashValue(238) buttons call for call. Screen 0 splits them across its
				' two groups, while this screen builds all of them after LayoutColumns.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314711), StringTable.GetString(2314798), ConstantTable2.ConstantHashValue(3891), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314916), StringTable.GetString(2314977), ConstantTable2.ConstantHashValue(3892), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314773), StringTable.GetString(2314856), ConstantTable2.ConstantHashValue(3893), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334934), StringTable.GetString(2335034), ConstantTable2.ConstantHashValue(3894), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315120), StringTable.GetString(2315205), ConstantTable2.ConstantHashValue(3895), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2336743), StringTable.GetString(2334831), ConstantTable2.ConstantHashValue(3896), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335015), StringTable.GetString(2334997), ConstantTable2.ConstantHashValue(3897), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2337919), StringTable.GetString(2336758), ConstantTable2.ConstantHashValue(3898), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314855), StringTable.GetString(2314821), ConstantTable2.ConstantHashValue(3899), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315022), StringTable.GetString(2315132), ConstantTable2.ConstantHashValue(3900), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341958), StringTable.GetString(2342052), ConstantTable2.ConstantHashValue(3901), ConstantTable2.ConstantHashValue(223))

			' Screen 7 writes 22 slots for most variants: the FormatPlain slot, ten first-group
			' buttons and eleven second-group buttons. Variants 2 to 4 add (525), giving 23.
			Case 7
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				' Screens 7 and 9 use ConstantHashValue(262) as the first margin argument and
				' ConstantHashValue(2042) as the first column argument. All other screens use
				' different values in both places.
				panel.SetMargins(ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(309))
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3888), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2392058), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3515), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2390582), StringTable.GetString(2390643), ConstantTable2.ConstantHashValue(3080), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376038), StringTable.GetString(2380099), ConstantTable2.ConstantHashValue(3083), ConstantTable2.ConstantHashValue(223))
				' Screen 9 repeats this (526) call exactly. Screens 6 and 8 use first string
				' 2376106 instead of 2404324, with the same second string and fourth argument.
				buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2404324), StringTable.GetString(2376078), ConstantTable2.ConstantHashValue(3506), ConstantTable2.ConstantHashValue(223))
				' Screens 7 and 9 also fill ConstantHashValue(633) and ConstantHashValue(1146).
				' Screen 6 leaves both slots unwritten. Screen 8 fills ConstantHashValue(1146)
				' only under its variant condition and never fills ConstantHashValue(633).
				buttons(ConstantTable2.ConstantHashValue(633)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2401613), StringTable.GetString(2401913), ConstantTable2.ConstantHashValue(3085), ConstantTable2.ConstantHashValue(223))
				' This (1146) call uses second string 2349467, which is also the second string of
				' screen 1's (527) button for variants 0 to 7. Its first string and fourth
				' argument are its own.
				buttons(ConstantTable2.ConstantHashValue(1146)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2401902), StringTable.GetString(2349467), ConstantTable2.ConstantHashValue(3084), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376309), StringTable.GetString(2376287), ConstantTable2.ConstantHashValue(2227), ConstantTable2.ConstantHashValue(223))
				'dole
				Select Case [variant]
					' Only variants 2 to 4 add a ConstantHashValue(525) button. Variants 0, 1 and
					' values above 4 add nothing.
					Case 2
						' The strings of these three calls are those of screen 1's extra buttons
						' for variants 1, 2 and 7, so the variant numbers here run one or three
						' higher for the same strings. Only the variant 4 call also matches screen
						' 1's fourth argument, ConstantHashValue(3664).
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349556), StringTable.GetString(2349532), ConstantTable2.ConstantHashValue(3736), ConstantTable2.ConstantHashValue(223))
					Case 3
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349520), StringTable.GetString(2349524), ConstantTable2.ConstantHashValue(3081), ConstantTable2.ConstantHashValue(223))
					Case 4
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348480), StringTable.GetString(2348546), ConstantTable2.ConstantHashValue(3664), ConstantTable2.ConstantHashValue(223))
				End Select
				' As in screen 6, the variant button above is built before RestorePage and belongs
				' to the first group.
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
				' The second group here matches screen 1's buttons from ConstantHashValue(115) to
				' ConstantHashValue(238), call for call.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2352490), StringTable.GetString(2352472), ConstantTable2.ConstantHashValue(3903), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2355731), StringTable.GetString(2343442), ConstantTable2.ConstantHashValue(3904), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2332383), StringTable.GetString(2332375), ConstantTable2.ConstantHashValue(3905), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2354046), StringTable.GetString(2354038), ConstantTable2.ConstantHashValue(3906), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2331047), StringTable.GetString(2353966), ConstantTable2.ConstantHashValue(3907), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2354015), StringTable.GetString(2353987), ConstantTable2.ConstantHashValue(3908), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2352412), StringTable.GetString(2352505), ConstantTable2.ConstantHashValue(3909), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2343588), StringTable.GetString(2349434), ConstantTable2.ConstantHashValue(3910), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2343522), StringTable.GetString(2343605), ConstantTable2.ConstantHashValue(3911), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2354103), StringTable.GetString(2354145), ConstantTable2.ConstantHashValue(3912), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2352460), StringTable.GetString(2352548), ConstantTable2.ConstantHashValue(3913), ConstantTable2.ConstantHashValue(223))

			' Screen 8 writes 20 slots, or 22 when its condition below holds. It is the only
			' screen that tests variant against a ConstantHashValue result instead of fixed Case
			' values.
			Case 8
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(309))
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3888), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2392058), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3515), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2390582), StringTable.GetString(2390643), ConstantTable2.ConstantHashValue(3080), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376038), StringTable.GetString(2376001), ConstantTable2.ConstantHashValue(3083), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376106), StringTable.GetString(2376078), ConstantTable2.ConstantHashValue(3506), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376309), StringTable.GetString(2376287), ConstantTable2.ConstantHashValue(2227), ConstantTable2.ConstantHashValue(223))
				' The two extra buttons are built only when variant is non-zero and equals
				' ConstantHashValue(24). For every other variant, the slots at
				' ConstantHashValue(1146) and ConstantHashValue(525) keep whatever the array held
				' before the call.
				If [variant] <> 0 AndAlso [variant] = ConstantTable2.ConstantHashValue(24) Then
					' This button carries the same three arguments that screens 7 and 9 put in the
					' ConstantHashValue(633) slot. Here it goes into the ConstantHashValue(1146)
					' slot instead.
					buttons(ConstantTable2.ConstantHashValue(1146)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2401613), StringTable.GetString(2401913), ConstantTable2.ConstantHashValue(3085), ConstantTable2.ConstantHashValue(223))
					' Because AndAlso short-circuits, ConstantHashValue(24) is evaluated only for
					' a non-zero variant. This (525) button, strings 2406499 and 2406606 with
					' ConstantHashValue(3517), appears nowhere else. It is written after (1146),
					' so if the (525) index lies past the end of buttons, the (1146) slot has
					' already been replaced when the exception is raised.
					buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2406499), StringTable.GetString(2406606), ConstantTable2.ConstantHashValue(3517), ConstantTable2.ConstantHashValue(223))
				End If
				' The conditional buttons above are built before RestorePage, so they join the
				' first group.
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
				' The second group here matches screen 3's buttons from ConstantHashValue(115) to
				' ConstantHashValue(238), call for call.
				buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2373848), StringTable.GetString(2314798), ConstantTable2.ConstantHashValue(3891), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374376), StringTable.GetString(2314977), ConstantTable2.ConstantHashValue(3892), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2359531), StringTable.GetString(2314856), ConstantTable2.ConstantHashValue(3893), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2359501), StringTable.GetString(2335034), ConstantTable2.ConstantHashValue(3894), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2367385), StringTable.GetString(2315205), ConstantTable2.ConstantHashValue(3895), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2367454), StringTable.GetString(2334831), ConstantTable2.ConstantHashValue(3896), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2363772), StringTable.GetString(2334997), ConstantTable2.ConstantHashValue(3897), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2363734), StringTable.GetString(2336758), ConstantTable2.ConstantHashValue(3898), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2363889), StringTable.GetString(2314821), ConstantTable2.ConstantHashValue(3899), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2386077), StringTable.GetString(2315132), ConstantTable2.ConstantHashValue(3900), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2386173), StringTable.GetString(2342052), ConstantTable2.ConstantHashValue(3901), ConstantTable2.ConstantHashValue(223))

			' Screen 9 writes 21 slots: the FormatPlain slot, ten first-group buttons and ten
			' second-group buttons. Variants 2 to 7 add (525), giving 22. Like screens 2 and 19,
			' it never writes (115), so that slot keeps its previous content.
			Case 9
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(309))
				' The (85) button here passes ConstantHashValue(3922), a fourth argument no other
				' screen uses for this slot.
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2315042), ConstantTable2.ConstantHashValue(3922), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2392058), StringTable.GetString(2348632), ConstantTable2.ConstantHashValue(3515), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2390582), StringTable.GetString(2390643), ConstantTable2.ConstantHashValue(3080), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376038), StringTable.GetString(2380099), ConstantTable2.ConstantHashValue(3083), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2404324), StringTable.GetString(2376078), ConstantTable2.ConstantHashValue(3506), ConstantTable2.ConstantHashValue(223))
				' Screens 7 and 9 make this exact (633) call. Screen 8 uses the same three
				' arguments in its conditional (1146) call.
				buttons(ConstantTable2.ConstantHashValue(633)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2401613), StringTable.GetString(2401913), ConstantTable2.ConstantHashValue(3085), ConstantTable2.ConstantHashValue(223))
				' This ConstantHashValue(1146) button uses different arguments from screen 7's
				' button in the same slot.
				buttons(ConstantTable2.ConstantHashValue(1146)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2404569), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2376309), StringTable.GetString(2376287), ConstantTable2.ConstantHashValue(2227), ConstantTable2.ConstantHashValue(223))
				' Variants 2 to 4 repeat screen 7's variants 2 to 4 exactly. Variants 5 to 7 reuse
				' the strings of screen 2's ConstantHashValue(526) button, with the same three
				' fourth arguments, but write into ConstantHashValue(525). Variants 0, 1 and
				' values above 7 add nothing.
				Select Case [variant]
					Case 2
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349556), StringTable.GetString(2349532), ConstantTable2.ConstantHashValue(3736), ConstantTable2.ConstantHashValue(223))
					Case 3
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2349520), StringTable.GetString(2349524), ConstantTable2.ConstantHashValue(3081), ConstantTable2.ConstantHashValue(223))
					Case 4
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2348480), StringTable.GetString(2348546), ConstantTable2.ConstantHashValue(3664), ConstantTable2.ConstantHashValue(223))
					Case 5
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3558), ConstantTable2.ConstantHashValue(223))
					Case 6
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3560), ConstantTable2.ConstantHashValue(223))
					Case 7
						buttons(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3561), ConstantTable2.ConstantHashValue(223))
				End Select
				' The variant buttons above belong to the first group because they are built
				' before this call.
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(309))
				' The second group here matches screen 2's buttons from ConstantHashValue(54) to
				' ConstantHashValue(238), call for call.
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2347071), StringTable.GetString(2347025), ConstantTable2.ConstantHashValue(3638), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2347031), StringTable.GetString(2368458), ConstantTable2.ConstantHashValue(3644), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374716), StringTable.GetString(2374673), ConstantTable2.ConstantHashValue(3645), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374783), StringTable.GetString(2374729), ConstantTable2.ConstantHashValue(3646), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374911), StringTable.GetString(2374894), ConstantTable2.ConstantHashValue(3647), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374874), StringTable.GetString(2374859), ConstantTable2.ConstantHashValue(3648), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374968), StringTable.GetString(2374952), ConstantTable2.ConstantHashValue(3643), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374988), StringTable.GetString(2374978), ConstantTable2.ConstantHashValue(3552), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375106), StringTable.GetString(2375226), ConstantTable2.ConstantHashValue(3553), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375219), StringTable.GetString(2375289), ConstantTable2.ConstantHashValue(3554), ConstantTable2.ConstantHashValue(223))

			' Same calls, in the same order and with the same arguments, as screen 2.
			Case 19
				buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2314650))
				panel.SavePage()
				panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
				buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2315069), StringTable.GetString(2348686), ConstantTable2.ConstantHashValue(3639), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2314860), StringTable.GetString(2314851), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334820), StringTable.GetString(2334875), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2334962), StringTable.GetString(2334937), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2335629), StringTable.GetString(2341905), ConstantTable2.ConstantHashValue(3889), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2341908), StringTable.GetString(2341987), ConstantTable2.ConstantHashValue(3890), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2347071), StringTable.GetString(2347025), ConstantTable2.ConstantHashValue(3638), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2347031), StringTable.GetString(2368458), ConstantTable2.ConstantHashValue(3644), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374716), StringTable.GetString(2374673), ConstantTable2.ConstantHashValue(3645), ConstantTable2.ConstantHashValue(223))
				panel.RestorePage()
				panel.LayoutColumns(ConstantTable2.ConstantHashValue(573), ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(309))
				buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374783), StringTable.GetString(2374729), ConstantTable2.ConstantHashValue(3646), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374911), StringTable.GetString(2374894), ConstantTable2.ConstantHashValue(3647), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374874), StringTable.GetString(2374859), ConstantTable2.ConstantHashValue(3648), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374968), StringTable.GetString(2374952), ConstantTable2.ConstantHashValue(3643), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2374988), StringTable.GetString(2374978), ConstantTable2.ConstantHashValue(3552), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375106), StringTable.GetString(2375226), ConstantTable2.ConstantHashValue(3553), ConstantTable2.ConstantHashValue(223))
				buttons(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375219), StringTable.GetString(2375289), ConstantTable2.ConstantHashValue(3554), ConstantTable2.ConstantHashValue(223))
				' Same variant handling as screen 2. Any value outside 0 to 3 leaves
				' ConstantHashValue(526) and ConstantHashValue(527) untouched.
				Select Case [variant]
					Case 0
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
					Case 1
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3558), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
					Case 2
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3560), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
					Case 3
						buttons(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375277), StringTable.GetString(2375266), ConstantTable2.ConstantHashValue(3561), ConstantTable2.ConstantHashValue(223))
						buttons(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2375282), StringTable.GetString(2375273), ConstantTable2.ConstantHashValue(3628), ConstantTable2.ConstantHashValue(223))
				End Select

		End Select

	End Sub

End Module
