' Fills a control array for one of five closely related screens, chosen by a pointer number, and
' hands back the frame code, the array's upper bound and the filled array through ByRef
' parameters. Each branch sizes the array and then builds controls in a fixed order. Every builder
' is called on the shared PanelState, each result goes to a fixed slot, and captions come from
' StringTable by numeric ID. Grouped button definitions are built by putting string fragments at
' fixed positions in a scratch array and joining them with no delimiter. Two PanelLayoutHelper
' layout passes run partway through, so each sees only the slots filled before it.
Imports PASS_2025.Enums

''' <summary>
''' The module keeps no fields of its own. Everything it produces leaves through
''' BuildControlLayout's parameters and through the PanelState that the builder calls act on.
''' </summary>
Module LayoutBuilder

    ''' <summary>
    ''' PointerNumber is only read, even though it is ByRef. Values other than 3445 to 3449 match no
    ''' Case, so the method returns without assigning FrameCode, NumberOfControls or ControlArray,
    ''' and the caller keeps what it passed in. Prop is ByRef, so the state changes made by each
    ''' builder call reach the caller even if PanelState is a value type. NumberOfControls comes
    ''' back as the upper bound, 750, not a count: the array has 751 slots, 0 to 750, and no branch
    ''' fills slot 0.
    ''' </summary>
    Public Sub BuildControlLayout(ByRef PointerNumber As Integer, ByRef FrameCode As String, ByRef NumberOfControls As Integer, ByRef ControlArray As String(), ByRef Prop As PanelLayoutHelper.PanelState)

        ' This is scratch text that each branch overwrites three times. Each Join sits just above
        ' the single builder that consumes it, so if a consumer is moved below the next Join it
        ' silently receives the following group's string.
        Dim FrameManagerCode As String
        ' This value goes to the SuperButtons at slots 518 and 152 in every branch. The extra
        ' SuperButton at slot 18 in the 3449 branch passes a literal 353 instead, so changing this
        ' value leaves that button unchanged.
        Dim _Height As Integer = 530

        ' There is no Case Else. An unmatched pointer raises nothing and changes no output, so the
        ' caller can only detect a miss by comparing the outputs with what it passed in.
        Select Case PointerNumber
            Case 3445
                ' All five branches assign the same entry, 1371683, so FrameCode does not tell the
                ' screens apart. Only the later control slots and numeric arguments differ between
                ' branches.
                FrameCode = StringTable.GetString(1371683)
                ' ReDim without Preserve discards whatever array the caller passed in. Every slot
                ' not assigned below stays Nothing. NumberOfControls, the caption and the array
                ' size are the same 750 in all five branches. The first argument to
                ' SetPageVisibility differs per screen: 158 here, 265 for 3446, 708 for the other
                ' three.
                NumberOfControls = 750 : ReDim ControlArray(NumberOfControls) : Prop.SetPageVisibility(158, 160, True)
                ' These names are declared inside the Case block, so they are local to this
                ' branch, and the next Case can declare the same names again without conflict.
                ' FrameMngrCodeA through E are reloaded before the second and third groups, so
                ' each group reads only the values loaded just above its own array.
                Dim FrameMngrCodeA, FrameMngrCodeB, FrameMngrCodeC, FrameMngrCodeD, FrameMngrCodeE, FrameMngrCodeF As String
                FrameMngrCodeA = StringTable.GetString(1373190)
                FrameMngrCodeD = StringTable.GetString(1373369)
                FrameMngrCodeE = StringTable.GetString(1366648)
                FrameMngrCodeF = StringTable.GetString(1385954)
                ' Only slots 0, 1, 2, 7 and 12 of these 15 are set. Join walks the array by index,
                ' not by assignment order, so the result is FrameMngrCodeE, entry 1370042,
                ' FrameMngrCodeF, FrameMngrCodeA, then entry 1370042 again. Slots left Nothing add
                ' no text, because Join, like String.Join, treats a Nothing element as empty.
                Dim varss(14) As String
                varss(0) = FrameMngrCodeE
                varss(1) = StringTable.GetString(1370042)
                varss(2) = FrameMngrCodeF
                varss(12) = StringTable.GetString(1370042)
                varss(7) = FrameMngrCodeA
                ' The empty delimiter inserts nothing between pieces. Any separation between the
                ' fetched codes therefore comes only from the 1370042 entries placed at fixed
                ' positions. Moving a fragment to a different index changes its position in the
                ' joined result.
                FrameManagerCode = Join(varss, "")
                ' This is the first consumer of FrameManagerCode. The joined string is wrapped by
                ' BuildFrameManager, with an empty second argument, and that result is passed as
                ' the fourth argument to FormatCellRange, whose output fills slot 1.
                ControlArray(1) = Prop.FormatCellRange(1, 3078, 1094, Prop.BuildFrameManager(FrameManagerCode, ""), 116)
                ' The two text boxes share 165, 0 and 1 and differ in their caption IDs and in the
                ' third argument: 161 here, 68 on the next line.
                ControlArray(164) = Prop.BuildTextBox(StringTable.GetString(1377446), 165, 161, 0, 1)
                ControlArray(166) = Prop.BuildTextBox(StringTable.GetString(1366136), 165, 68, 0, 1)
                ' Slots 287 and 296 use entries 1366132 and 1366126. The same two IDs reappear
                ' later as the second captions of the toggles at slots 60 and 115, so a change to
                ' one caption ID should be mirrored in the other place.
                ControlArray(287) = Prop.FormatPlain(StringTable.GetString(1366132))
                ControlArray(296) = Prop.FormatPlain(StringTable.GetString(1366126))
                ControlArray(272) = Prop.FormatPlain(StringTable.GetString(1366088))
                ' Entries 1366193 and 1362987, the first captions at slots 25 and 24, recur as
                ' title captions (65, 180), footer captions (41, 42) and toggle captions (60,
                ' 115). Each of these two fields therefore appears under one shared string in four
                ' places.
                ControlArray(25) = Prop.BuildRangeButton(_RangeType.Code, StringTable.GetString(1366193), StringTable.GetString(1366184), 174, 175)
                ControlArray(24) = Prop.BuildRangeButton(_RangeType.Name, StringTable.GetString(1362987), StringTable.GetString(1377479), 43, 3156)
                ControlArray(273) = Prop.FormatPlain(StringTable.GetString(1377596))
                FrameMngrCodeA = StringTable.GetString(1377538)
                FrameMngrCodeB = StringTable.GetString(1377643)
                FrameMngrCodeC = StringTable.GetString(1377629)
                FrameMngrCodeD = StringTable.GetString(1369928)
                ' Slots 0, 1, 2, 7, 8, 12 and 15 are set. Joined by index, they give
                ' FrameMngrCodeA, entry 1370042, FrameMngrCodeB, FrameMngrCodeC, FrameMngrCodeD,
                ' 1370042, 1370042. Slot 15 is assigned before slot 8, but D still comes before
                ' the last two 1370042 entries because Join ignores assignment order.
                Dim varkz(15) As String
                varkz(0) = FrameMngrCodeA
                varkz(1) = StringTable.GetString(1370042)
                varkz(2) = FrameMngrCodeB
                varkz(12) = StringTable.GetString(1370042)
                varkz(7) = FrameMngrCodeC
                varkz(15) = StringTable.GetString(1370042)
                varkz(8) = FrameMngrCodeD
                FrameManagerCode = Join(varkz, "")
                ' The first SuperButton takes the varkz string and _Height of 530. Its two
                ' numbers, 3079 and 3080, differ from the 3082 and 3083 given to the second
                ' SuperButton at slot 152. Both share caption entry 1370024 and the 0 argument.
                ControlArray(518) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3079, 3080, FrameManagerCode, _Height)
                ' Six range buttons follow. Slots 8, 13, 14 and 519 pass 330 with entry 1374509,
                ' slot 17 passes 645 and slot 71 passes 649. Their last arguments run 1048, 3081,
                ' 1050, 1049, 1051, 1052 in line order.
                ControlArray(8) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1369991), StringTable.GetString(1374509), 330, 1048)
                ControlArray(13) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(14) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(17) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 1049)
                ControlArray(519) = Prop.BuildRangeButton(_RangeType.Factor, StringTable.GetString(1377412), StringTable.GetString(1374509), 330, 1051)
                ControlArray(71) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 1052)
                FrameMngrCodeA = StringTable.GetString(1377491)
                FrameMngrCodeB = StringTable.GetString(1366161)
                FrameMngrCodeC = StringTable.GetString(1366232)
                FrameMngrCodeD = StringTable.GetString(1366231)
                FrameMngrCodeE = StringTable.GetString(1366322)
                ' Slots 0, 1, 2, 6, 7, 8, 12, 15 and 24 of these 25 are set. Joined by index, they
                ' give A, 1370042, B, 1370042, C, D, 1370042, 1370042, E, where each letter is the
                ' FrameMngrCode value loaded just above. This is the longest of the three group
                ' strings.
                Dim vars(24) As String
                vars(0) = FrameMngrCodeA
                vars(1) = StringTable.GetString(1370042)
                vars(2) = FrameMngrCodeB
                vars(12) = StringTable.GetString(1370042)
                vars(7) = FrameMngrCodeC
                vars(15) = StringTable.GetString(1370042)
                vars(8) = FrameMngrCodeD
                vars(6) = StringTable.GetString(1370042)
                vars(24) = FrameMngrCodeE
                FrameManagerCode = Join(vars, "")
                ' The second SuperButton consumes the vars string. FrameManagerCode is not read
                ' again after this line, so the three Join results are each used exactly once.
                ControlArray(152) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3082, 3083, FrameManagerCode, _Height)
                ' Slots 398 and 520 repeat slots 13 and 14 argument for argument. Slots 521 and
                ' 522 repeat slots 17 and 71 but take 3084 and 3085 as the last argument instead
                ' of 1049 and 1052.
                ControlArray(398) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(520) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(521) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 3084)
                ControlArray(522) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 3085)
                ' _RangeType.Velue is used as spelled in the imported enum. The 330 value matches
                ' the Financial and Factor buttons, while the second caption, 1377205, is shared
                ' with slot 2 in this branch.
                ControlArray(7) = Prop.BuildRangeButton(_RangeType.Velue, StringTable.GetString(1377096), StringTable.GetString(1377205), 330, 3086)
                ControlArray(297) = Prop.FormatPlain(StringTable.GetString(1377207))
                ' Slot 282 is the file's only FormatRaw call, where neighbouring text slots use
                ' FormatPlain. Its entry is 1403450 in every branch except 3448, which passes
                ' 1399427.
                ControlArray(282) = Prop.FormatRaw(StringTable.GetString(1403450))
                ' This part is specific to branch 3445. Slot 2 is a Period range with 3161, and
                ' slot 12, a Count range, is built only here. The other branches either give slot
                ' 2 another range type or, as in 3448, leave slots 2 and 12 as Nothing.
                ControlArray(2) = Prop.BuildRangeButton(_RangeType.Period, StringTable.GetString(1403516), StringTable.GetString(1377205), 2759, 3161)
                ControlArray(12) = Prop.BuildRangeButton(_RangeType.Count, StringTable.GetString(1403478), StringTable.GetString(1403567), 2761, 3162)
                ' Slot 15 always passes 1197 and entry 1363113. Its last argument changes per
                ' branch: 1038 here, then 1040, 1042, 315 and 3506.
                ControlArray(15) = Prop.BuildRangeButton(_RangeType.ShortInt, StringTable.GetString(1363113), StringTable.GetString(1363081), 1197, 1038)
                ' No result is stored, so this call is made only for its effect on Prop. It stays
                ' before the label and spread builders that follow in every branch.
                Prop.PlaceNextButton(245, 206)
                ControlArray(304) = Prop.FormatPlain(StringTable.GetString(1363192))
                ControlArray(3) = Prop.BuildLabelTextBasic(StringTable.GetString(1359957), 1, 207)
                ' BuildLabelForIndex receives only the number 28, and slot 28 is filled two lines
                ' later. Whatever it produces cannot come from reading the spread out of
                ' ControlArray, which it is never given.
                ControlArray(30) = Prop.BuildLabelForIndex(28)
                ' The three calls GridSpecificationsA, BuildSpread and GridSpecificationsB appear
                ' in this order in every branch. The spread at slot 28 is always built between the
                ' two specification calls.
                Prop.GridSpecificationsA()
                ControlArray(28) = Prop.BuildSpread()
                Prop.GridSpecificationsB()
                ' LayoutDefault receives ControlArray when only the slots assigned above are
                ' filled. Slots 11, 98, 471, 27, 136 and everything below are still Nothing at
                ' this point, so moving a builder across this call changes what LayoutDefault
                ' sees.
                PanelLayoutHelper.LayoutDefault(1, ControlArray, Prop)
                ' These five builders take no arguments, so their output depends only on the state
                ' Prop has reached by this point, including whatever LayoutDefault just did.
                ControlArray(11) = Prop.BuildLabelA()
                ControlArray(98) = Prop.BuildLabelC()
                ControlArray(471) = Prop.FormatDefault()
                ControlArray(27) = Prop.BuildLabelB()
                ControlArray(136) = Prop.TextHeadingC()
                ' The same margins, 309 and 206, are set again before the footer run. Each run of
                ' MakeTitle or MakeFooter calls is preceded by this call.
                Prop.SetMargins(309, 206)
                ' Every title passes 15, 210, 211 and three zeros, so only the caption ID differs.
                ' Entry 1403881 at slot 448 has no footer. The other titles pair with footers by
                ' caption ID: 65 with 41, 180 with 42, 299 with 750, 120 with 43, 738 with 737,
                ' 472 with 474, and 72 with 657.
                ControlArray(448) = Prop.MakeTitle(StringTable.GetString(1403881), 15, 210, 211, 0, 0, 0)
                ControlArray(65) = Prop.MakeTitle(StringTable.GetString(1366193), 15, 210, 211, 0, 0, 0)
                ControlArray(180) = Prop.MakeTitle(StringTable.GetString(1362987), 15, 210, 211, 0, 0, 0)
                ControlArray(299) = Prop.MakeTitle(StringTable.GetString(1363027), 15, 210, 211, 0, 0, 0)
                ControlArray(120) = Prop.MakeTitle(StringTable.GetString(1363031), 15, 210, 211, 0, 0, 0)
                ControlArray(738) = Prop.MakeTitle(StringTable.GetString(1373350), 15, 210, 211, 0, 0, 0)
                ControlArray(472) = Prop.MakeTitle(StringTable.GetString(1373473), 15, 210, 211, 0, 0, 0)
                ControlArray(72) = Prop.MakeTitle(StringTable.GetString(1373178), 15, 210, 211, 0, 0, 0)
                ControlArray(307) = Prop.FormatPlain(StringTable.GetString(1373142))
                ' Slot 48 is the only CommandButton. It uses two caption entries and the numbers
                ' 187, 0 and 141, and it is the same in all branches.
                ControlArray(48) = Prop.BuildFullButtonHeight(_ButtonType.CommandButton, StringTable.GetString(1363001), StringTable.GetString(1363007), 187, 0, 141)
                ' The first argument here is specific to each branch: 3500, then 3501, 3502, 3503,
                ' and 3502 again in branch 3449. Slot 85 is still empty at this call and is filled
                ' later as the first toggle inside the SavePage block.
                PanelLayoutHelper.LayoutGridB(3500, ControlArray, Prop, 85, 1)
                ' The second SetPageVisibility call, with 218, 85 and True, is identical in all
                ' branches. It sits between the title run and the footer run.
                Prop.SetPageVisibility(218, 85, True)
                ControlArray(278) = Prop.TextHeadingE()
                Prop.SetMargins(309, 206)
                ' Footers take the titles' arguments except that 219 replaces 211. Their caption
                ' IDs mirror the title list minus 1403881, though the slot numbers are unrelated.
                ControlArray(41) = Prop.MakeFooter(StringTable.GetString(1366193), 15, 210, 219, 0, 0, 0)
                ControlArray(42) = Prop.MakeFooter(StringTable.GetString(1362987), 15, 210, 219, 0, 0, 0)
                ' Slot 750 is the top slot allowed by the ReDim. If NumberOfControls is lowered
                ' below 750, this line throws IndexOutOfRangeException.
                ControlArray(750) = Prop.MakeFooter(StringTable.GetString(1363027), 15, 210, 219, 0, 0, 0)
                ControlArray(43) = Prop.MakeFooter(StringTable.GetString(1363031), 15, 210, 219, 0, 0, 0)
                ControlArray(737) = Prop.MakeFooter(StringTable.GetString(1373350), 15, 210, 219, 0, 0, 0)
                ControlArray(474) = Prop.MakeFooter(StringTable.GetString(1373473), 15, 210, 219, 0, 0, 0)
                ControlArray(657) = Prop.MakeFooter(StringTable.GetString(1373178), 15, 210, 219, 0, 0, 0)
                ControlArray(121) = Prop.FormatPlain(StringTable.GetString(1377722))
                ' SavePage and RestorePage bracket the six toggles below, which are built under
                ' SetMargins(89, 309). After the bracket closes, the remaining toggles are laid
                ' out with LayoutColumns instead. Keep the pair in this order around the same
                ' group.
                Prop.SavePage()
                Prop.SetMargins(89, 309)
                ' Every toggle in the file passes 223 as its last argument. The numbers before it
                ' (3151, 1023, 558, 561, 703, 3092 here) are specific to each toggle.
                ControlArray(85) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1377143), StringTable.GetString(1377134), 3151, 223)
                ControlArray(194) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1371744), StringTable.GetString(1371747), 1023, 223)
                ControlArray(55) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372135), StringTable.GetString(1372110), 558, 223)
                ControlArray(51) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372097), StringTable.GetString(1369558), 561, 223)
                ControlArray(563) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369662), StringTable.GetString(1369895), 703, 223)
                ControlArray(658) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369881), StringTable.GetString(1369874), 3092, 223)
                Prop.RestorePage()
                ' The third argument of LayoutColumns, 309, equals the first value of the margins
                ' set before the titles and footers, and 206 appears in that same SetMargins call.
                Prop.LayoutColumns(136, 206, 309)
                ' Toggles 115 and 60 pair entries 1362987 and 1366193 with the second captions
                ' used by plain text slots 296 and 287 near the top of the branch.
                ControlArray(115) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1362987), StringTable.GetString(1366126), 225, 223)
                ControlArray(60) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1366193), StringTable.GetString(1366132), 224, 223)
                ' Toggles 57 and 56 carry the 1363027 and 1363031 captions used only in this
                ' branch, matching title and footer pairs 299/750 and 120/43. The other branches
                ' have no slot 56, and branch 3448 has no slot 57.
                ControlArray(57) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1363027), StringTable.GetString(1403521), 3164, 223)
                ControlArray(56) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1363031), StringTable.GetString(1400855), 3165, 223)
                ControlArray(116) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1373350), StringTable.GetString(1401229), 3094, 223)
                ControlArray(58) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1401216), StringTable.GetString(1401557), 3099, 223)

            ' This branch follows 3445 step for step. It differs in the first SetPageVisibility
            ' argument, slot 2, slot 15's last number, the 1408101 caption replacing 1363027, the
            ' absence of slots 12, 43, 56 and 120, and the LayoutGridB number.
            Case 3446
                FrameCode = StringTable.GetString(1371683)
                ' 265 replaces the 158 used by branch 3445. Everything else on the line is the
                ' same across branches.
                NumberOfControls = 750 : ReDim ControlArray(NumberOfControls) : Prop.SetPageVisibility(265, 160, True)
                Dim FrameMngrCodeA, FrameMngrCodeB, FrameMngrCodeC, FrameMngrCodeD, FrameMngrCodeE, FrameMngrCodeF As String
                FrameMngrCodeA = StringTable.GetString(1373190)
                FrameMngrCodeD = StringTable.GetString(1373369)
                FrameMngrCodeE = StringTable.GetString(1366648)
                FrameMngrCodeF = StringTable.GetString(1385954)
                Dim varss(14) As String
                varss(0) = FrameMngrCodeE
                varss(1) = StringTable.GetString(1370042)
                varss(2) = FrameMngrCodeF
                varss(12) = StringTable.GetString(1370042)
                varss(7) = FrameMngrCodeA
                FrameManagerCode = Join(varss, "")
                ControlArray(1) = Prop.FormatCellRange(1, 3078, 1094, Prop.BuildFrameManager(FrameManagerCode, ""), 116)
                ControlArray(164) = Prop.BuildTextBox(StringTable.GetString(1377446), 165, 161, 0, 1)
                ControlArray(166) = Prop.BuildTextBox(StringTable.GetString(1366136), 165, 68, 0, 1)
                ControlArray(287) = Prop.FormatPlain(StringTable.GetString(1366132))
                ControlArray(296) = Prop.FormatPlain(StringTable.GetString(1366126))
                ControlArray(272) = Prop.FormatPlain(StringTable.GetString(1366088))
                ControlArray(25) = Prop.BuildRangeButton(_RangeType.Code, StringTable.GetString(1366193), StringTable.GetString(1366184), 174, 175)
                ControlArray(24) = Prop.BuildRangeButton(_RangeType.Name, StringTable.GetString(1362987), StringTable.GetString(1377479), 43, 3156)
                ControlArray(273) = Prop.FormatPlain(StringTable.GetString(1377596))
                FrameMngrCodeA = StringTable.GetString(1377538)
                FrameMngrCodeB = StringTable.GetString(1377643)
                FrameMngrCodeC = StringTable.GetString(1377629)
                FrameMngrCodeD = StringTable.GetString(1369928)
                Dim varkz(15) As String
                varkz(0) = FrameMngrCodeA
                varkz(1) = StringTable.GetString(1370042)
                varkz(2) = FrameMngrCodeB
                varkz(12) = StringTable.GetString(1370042)
                varkz(7) = FrameMngrCodeC
                varkz(15) = StringTable.GetString(1370042)
                varkz(8) = FrameMngrCodeD
                FrameManagerCode = Join(varkz, "")
                ControlArray(518) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3079, 3080, FrameManagerCode, _Height)
                ControlArray(8) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1369991), StringTable.GetString(1374509), 330, 1048)
                ControlArray(13) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(14) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(17) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 1049)
                ControlArray(519) = Prop.BuildRangeButton(_RangeType.Factor, StringTable.GetString(1377412), StringTable.GetString(1374509), 330, 1051)
                ControlArray(71) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 1052)
                FrameMngrCodeA = StringTable.GetString(1377491)
                FrameMngrCodeB = StringTable.GetString(1366161)
                FrameMngrCodeC = StringTable.GetString(1366232)
                FrameMngrCodeD = StringTable.GetString(1366231)
                FrameMngrCodeE = StringTable.GetString(1366322)
                Dim vars(24) As String
                vars(0) = FrameMngrCodeA
                vars(1) = StringTable.GetString(1370042)
                vars(2) = FrameMngrCodeB
                vars(12) = StringTable.GetString(1370042)
                vars(7) = FrameMngrCodeC
                vars(15) = StringTable.GetString(1370042)
                vars(8) = FrameMngrCodeD
                vars(6) = StringTable.GetString(1370042)
                vars(24) = FrameMngrCodeE
                FrameManagerCode = Join(vars, "")
                ControlArray(152) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3082, 3083, FrameManagerCode, _Height)
                ControlArray(398) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(520) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(521) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 3084)
                ControlArray(522) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 3085)
                ControlArray(7) = Prop.BuildRangeButton(_RangeType.Velue, StringTable.GetString(1377096), StringTable.GetString(1377205), 330, 3086)
                ControlArray(297) = Prop.FormatPlain(StringTable.GetString(1377207))
                ControlArray(282) = Prop.FormatRaw(StringTable.GetString(1403450))
                ' Slot 2 becomes a Double range with entries 1408041 and 1408014 and the number
                ' 1039. No Count range is built at slot 12, so that slot stays Nothing in this
                ' branch.
                ControlArray(2) = Prop.BuildRangeButton(_RangeType.[Double], StringTable.GetString(1408041), StringTable.GetString(1408014), 2759, 1039)
                ' 1040 replaces 1038 as slot 15's last argument. The other four arguments match
                ' branch 3445.
                ControlArray(15) = Prop.BuildRangeButton(_RangeType.ShortInt, StringTable.GetString(1363113), StringTable.GetString(1363081), 1197, 1040)
                Prop.PlaceNextButton(245, 206)
                ControlArray(304) = Prop.FormatPlain(StringTable.GetString(1363192))
                ControlArray(3) = Prop.BuildLabelTextBasic(StringTable.GetString(1359957), 1, 207)
                ControlArray(30) = Prop.BuildLabelForIndex(28)
                Prop.GridSpecificationsA()
                ControlArray(28) = Prop.BuildSpread()
                Prop.GridSpecificationsB()
                PanelLayoutHelper.LayoutDefault(1, ControlArray, Prop)
                ControlArray(11) = Prop.BuildLabelA()
                ControlArray(98) = Prop.BuildLabelC()
                ControlArray(471) = Prop.FormatDefault()
                ControlArray(27) = Prop.BuildLabelB()
                ControlArray(136) = Prop.TextHeadingC()
                Prop.SetMargins(309, 206)
                ControlArray(448) = Prop.MakeTitle(StringTable.GetString(1403881), 15, 210, 211, 0, 0, 0)
                ControlArray(65) = Prop.MakeTitle(StringTable.GetString(1366193), 15, 210, 211, 0, 0, 0)
                ControlArray(180) = Prop.MakeTitle(StringTable.GetString(1362987), 15, 210, 211, 0, 0, 0)
                ' Entry 1408101 takes the place of 1363027 at title slot 299. No title is built at
                ' slot 120, because this branch has no 1363031 caption.
                ControlArray(299) = Prop.MakeTitle(StringTable.GetString(1408101), 15, 210, 211, 0, 0, 0)
                ControlArray(738) = Prop.MakeTitle(StringTable.GetString(1373350), 15, 210, 211, 0, 0, 0)
                ControlArray(472) = Prop.MakeTitle(StringTable.GetString(1373473), 15, 210, 211, 0, 0, 0)
                ControlArray(72) = Prop.MakeTitle(StringTable.GetString(1373178), 15, 210, 211, 0, 0, 0)
                ControlArray(307) = Prop.FormatPlain(StringTable.GetString(1373142))
                ControlArray(48) = Prop.BuildFullButtonHeight(_ButtonType.CommandButton, StringTable.GetString(1363001), StringTable.GetString(1363007), 187, 0, 141)
                ' 3501 is the number passed to LayoutGridB in this branch. Branch 3445 passes
                ' 3500, and the remaining branches pass 3502 or 3503.
                PanelLayoutHelper.LayoutGridB(3501, ControlArray, Prop, 85, 1)
                Prop.SetPageVisibility(218, 85, True)
                ControlArray(278) = Prop.TextHeadingE()
                Prop.SetMargins(309, 206)
                ControlArray(41) = Prop.MakeFooter(StringTable.GetString(1366193), 15, 210, 219, 0, 0, 0)
                ControlArray(42) = Prop.MakeFooter(StringTable.GetString(1362987), 15, 210, 219, 0, 0, 0)
                ' Slot 750 uses caption 1408101, matching title 299. No footer goes to slot 43.
                ControlArray(750) = Prop.MakeFooter(StringTable.GetString(1408101), 15, 210, 219, 0, 0, 0)
                ControlArray(737) = Prop.MakeFooter(StringTable.GetString(1373350), 15, 210, 219, 0, 0, 0)
                ControlArray(474) = Prop.MakeFooter(StringTable.GetString(1373473), 15, 210, 219, 0, 0, 0)
                ControlArray(657) = Prop.MakeFooter(StringTable.GetString(1373178), 15, 210, 219, 0, 0, 0)
                ControlArray(121) = Prop.FormatPlain(StringTable.GetString(1377722))
                Prop.SavePage()
                Prop.SetMargins(89, 309)
                ControlArray(85) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1377143), StringTable.GetString(1377134), 3151, 223)
                ControlArray(194) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1371744), StringTable.GetString(1371747), 1023, 223)
                ControlArray(55) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372135), StringTable.GetString(1372110), 558, 223)
                ControlArray(51) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372097), StringTable.GetString(1369558), 561, 223)
                ControlArray(563) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369662), StringTable.GetString(1369895), 703, 223)
                ControlArray(658) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369881), StringTable.GetString(1369874), 3092, 223)
                Prop.RestorePage()
                Prop.LayoutColumns(136, 206, 309)
                ControlArray(115) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1362987), StringTable.GetString(1366126), 225, 223)
                ControlArray(60) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1366193), StringTable.GetString(1366132), 224, 223)
                ' Toggle 57 uses 1408101 with 1408322 and the number 3159, while branches 3447 and
                ' 3449 give the same captions 3093. No toggle is built at slot 56.
                ControlArray(57) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1408101), StringTable.GetString(1408322), 3159, 223)
                ControlArray(116) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1373350), StringTable.GetString(1401229), 3094, 223)
                ControlArray(58) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1401216), StringTable.GetString(1401557), 3099, 223)

            ' This branch matches 3446 except for the first SetPageVisibility argument, slot 2's
            ' range, slot 15's second caption and last number, the LayoutGridB number, and toggle
            ' 57's number.
            Case 3447
                FrameCode = StringTable.GetString(1371683)
                ' 708 is shared with branches 3448 and 3449.
                NumberOfControls = 750 : ReDim ControlArray(NumberOfControls) : Prop.SetPageVisibility(708, 160, True)
                Dim FrameMngrCodeA, FrameMngrCodeB, FrameMngrCodeC, FrameMngrCodeD, FrameMngrCodeE, FrameMngrCodeF As String
                FrameMngrCodeA = StringTable.GetString(1373190)
                FrameMngrCodeD = StringTable.GetString(1373369)
                FrameMngrCodeE = StringTable.GetString(1366648)
                FrameMngrCodeF = StringTable.GetString(1385954)
                Dim varss(14) As String
                varss(0) = FrameMngrCodeE
                varss(1) = StringTable.GetString(1370042)
                varss(2) = FrameMngrCodeF
                varss(12) = StringTable.GetString(1370042)
                varss(7) = FrameMngrCodeA
                FrameManagerCode = Join(varss, "")
                ControlArray(1) = Prop.FormatCellRange(1, 3078, 1094, Prop.BuildFrameManager(FrameManagerCode, ""), 116)
                ControlArray(164) = Prop.BuildTextBox(StringTable.GetString(1377446), 165, 161, 0, 1)
                ControlArray(166) = Prop.BuildTextBox(StringTable.GetString(1366136), 165, 68, 0, 1)
                ControlArray(287) = Prop.FormatPlain(StringTable.GetString(1366132))
                ControlArray(296) = Prop.FormatPlain(StringTable.GetString(1366126))
                ControlArray(272) = Prop.FormatPlain(StringTable.GetString(1366088))
                ControlArray(25) = Prop.BuildRangeButton(_RangeType.Code, StringTable.GetString(1366193), StringTable.GetString(1366184), 174, 175)
                ControlArray(24) = Prop.BuildRangeButton(_RangeType.Name, StringTable.GetString(1362987), StringTable.GetString(1377479), 43, 3156)
                ControlArray(273) = Prop.FormatPlain(StringTable.GetString(1377596))
                FrameMngrCodeA = StringTable.GetString(1377538)
                FrameMngrCodeB = StringTable.GetString(1377643)
                FrameMngrCodeC = StringTable.GetString(1377629)
                FrameMngrCodeD = StringTable.GetString(1369928)
                Dim varkz(15) As String
                varkz(0) = FrameMngrCodeA
                varkz(1) = StringTable.GetString(1370042)
                varkz(2) = FrameMngrCodeB
                varkz(12) = StringTable.GetString(1370042)
                varkz(7) = FrameMngrCodeC
                varkz(15) = StringTable.GetString(1370042)
                varkz(8) = FrameMngrCodeD
                FrameManagerCode = Join(varkz, "")
                ControlArray(518) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3079, 3080, FrameManagerCode, _Height)
                ControlArray(8) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1369991), StringTable.GetString(1374509), 330, 1048)
                ControlArray(13) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(14) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(17) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 1049)
                ControlArray(519) = Prop.BuildRangeButton(_RangeType.Factor, StringTable.GetString(1377412), StringTable.GetString(1374509), 330, 1051)
                ControlArray(71) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 1052)
                FrameMngrCodeA = StringTable.GetString(1377491)
                FrameMngrCodeB = StringTable.GetString(1366161)
                FrameMngrCodeC = StringTable.GetString(1366232)
                FrameMngrCodeD = StringTable.GetString(1366231)
                FrameMngrCodeE = StringTable.GetString(1366322)
                Dim vars(24) As String
                vars(0) = FrameMngrCodeA
                vars(1) = StringTable.GetString(1370042)
                vars(2) = FrameMngrCodeB
                vars(12) = StringTable.GetString(1370042)
                vars(7) = FrameMngrCodeC
                vars(15) = StringTable.GetString(1370042)
                vars(8) = FrameMngrCodeD
                vars(6) = StringTable.GetString(1370042)
                vars(24) = FrameMngrCodeE
                FrameManagerCode = Join(vars, "")
                ControlArray(152) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3082, 3083, FrameManagerCode, _Height)
                ControlArray(398) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(520) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(521) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 3084)
                ControlArray(522) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 3085)
                ControlArray(7) = Prop.BuildRangeButton(_RangeType.Velue, StringTable.GetString(1377096), StringTable.GetString(1377205), 330, 3086)
                ControlArray(297) = Prop.FormatPlain(StringTable.GetString(1377207))
                ControlArray(282) = Prop.FormatRaw(StringTable.GetString(1403450))
                ' Slot 2 is a Reserve range with entries 1408976 and 1393557 and the number 1041.
                ' Branch 3449 reuses 1393557 for its own slot 2.
                ControlArray(2) = Prop.BuildRangeButton(_RangeType.Reserve, StringTable.GetString(1408976), StringTable.GetString(1393557), 2759, 1041)
                ' Entry 1393643 replaces 1363081 as the second caption, and 1042 is the last
                ' number. Branch 3449 uses the same second caption.
                ControlArray(15) = Prop.BuildRangeButton(_RangeType.ShortInt, StringTable.GetString(1363113), StringTable.GetString(1393643), 1197, 1042)
                Prop.PlaceNextButton(245, 206)
                ControlArray(304) = Prop.FormatPlain(StringTable.GetString(1363192))
                ControlArray(3) = Prop.BuildLabelTextBasic(StringTable.GetString(1359957), 1, 207)
                ControlArray(30) = Prop.BuildLabelForIndex(28)
                Prop.GridSpecificationsA()
                ControlArray(28) = Prop.BuildSpread()
                Prop.GridSpecificationsB()
                PanelLayoutHelper.LayoutDefault(1, ControlArray, Prop)
                ControlArray(11) = Prop.BuildLabelA()
                ControlArray(98) = Prop.BuildLabelC()
                ControlArray(471) = Prop.FormatDefault()
                ControlArray(27) = Prop.BuildLabelB()
                ControlArray(136) = Prop.TextHeadingC()
                Prop.SetMargins(309, 206)
                ControlArray(448) = Prop.MakeTitle(StringTable.GetString(1403881), 15, 210, 211, 0, 0, 0)
                ControlArray(65) = Prop.MakeTitle(StringTable.GetString(1366193), 15, 210, 211, 0, 0, 0)
                ControlArray(180) = Prop.MakeTitle(StringTable.GetString(1362987), 15, 210, 211, 0, 0, 0)
                ControlArray(299) = Prop.MakeTitle(StringTable.GetString(1408101), 15, 210, 211, 0, 0, 0)
                ControlArray(738) = Prop.MakeTitle(StringTable.GetString(1373350), 15, 210, 211, 0, 0, 0)
                ControlArray(472) = Prop.MakeTitle(StringTable.GetString(1373473), 15, 210, 211, 0, 0, 0)
                ControlArray(72) = Prop.MakeTitle(StringTable.GetString(1373178), 15, 210, 211, 0, 0, 0)
                ControlArray(307) = Prop.FormatPlain(StringTable.GetString(1373142))
                ControlArray(48) = Prop.BuildFullButtonHeight(_ButtonType.CommandButton, StringTable.GetString(1363001), StringTable.GetString(1363007), 187, 0, 141)
                ' 3502 is passed here and again in branch 3449, so those two branches share this
                ' layout argument.
                PanelLayoutHelper.LayoutGridB(3502, ControlArray, Prop, 85, 1)
                Prop.SetPageVisibility(218, 85, True)
                ControlArray(278) = Prop.TextHeadingE()
                Prop.SetMargins(309, 206)
                ControlArray(41) = Prop.MakeFooter(StringTable.GetString(1366193), 15, 210, 219, 0, 0, 0)
                ControlArray(42) = Prop.MakeFooter(StringTable.GetString(1362987), 15, 210, 219, 0, 0, 0)
                ControlArray(750) = Prop.MakeFooter(StringTable.GetString(1408101), 15, 210, 219, 0, 0, 0)
                ControlArray(737) = Prop.MakeFooter(StringTable.GetString(1373350), 15, 210, 219, 0, 0, 0)
                ControlArray(474) = Prop.MakeFooter(StringTable.GetString(1373473), 15, 210, 219, 0, 0, 0)
                ControlArray(657) = Prop.MakeFooter(StringTable.GetString(1373178), 15, 210, 219, 0, 0, 0)
                ControlArray(121) = Prop.FormatPlain(StringTable.GetString(1377722))
                Prop.SavePage()
                Prop.SetMargins(89, 309)
                ControlArray(85) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1377143), StringTable.GetString(1377134), 3151, 223)
                ControlArray(194) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1371744), StringTable.GetString(1371747), 1023, 223)
                ControlArray(55) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372135), StringTable.GetString(1372110), 558, 223)
                ControlArray(51) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372097), StringTable.GetString(1369558), 561, 223)
                ControlArray(563) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369662), StringTable.GetString(1369895), 703, 223)
                ControlArray(658) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369881), StringTable.GetString(1369874), 3092, 223)
                Prop.RestorePage()
                Prop.LayoutColumns(136, 206, 309)
                ControlArray(115) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1362987), StringTable.GetString(1366126), 225, 223)
                ControlArray(60) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1366193), StringTable.GetString(1366132), 224, 223)
                ' Toggle 57 uses 3093 here, where branch 3446 used 3159 with the same two
                ' captions.
                ControlArray(57) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1408101), StringTable.GetString(1408322), 3093, 223)
                ControlArray(116) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1373350), StringTable.GetString(1401229), 3094, 223)
                ControlArray(58) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1401216), StringTable.GetString(1401557), 3099, 223)

            ' This branch builds no slot 2, no title 299, no footer 750 and no toggle 57, so all
            ' four stay Nothing even though the array is sized to 750. It also changes several
            ' numbers and entries in slots it does build.
            Case 3448
                FrameCode = StringTable.GetString(1371683)
                NumberOfControls = 750 : ReDim ControlArray(NumberOfControls) : Prop.SetPageVisibility(708, 160, True)
                Dim FrameMngrCodeA, FrameMngrCodeB, FrameMngrCodeC, FrameMngrCodeD, FrameMngrCodeE, FrameMngrCodeF As String
                FrameMngrCodeA = StringTable.GetString(1373190)
                FrameMngrCodeD = StringTable.GetString(1373369)
                FrameMngrCodeE = StringTable.GetString(1366648)
                FrameMngrCodeF = StringTable.GetString(1385954)
                Dim varss(14) As String
                varss(0) = FrameMngrCodeE
                varss(1) = StringTable.GetString(1370042)
                varss(2) = FrameMngrCodeF
                varss(12) = StringTable.GetString(1370042)
                varss(7) = FrameMngrCodeA
                FrameManagerCode = Join(varss, "")
                ControlArray(1) = Prop.FormatCellRange(1, 3078, 1094, Prop.BuildFrameManager(FrameManagerCode, ""), 116)
                ControlArray(164) = Prop.BuildTextBox(StringTable.GetString(1377446), 165, 161, 0, 1)
                ControlArray(166) = Prop.BuildTextBox(StringTable.GetString(1366136), 165, 68, 0, 1)
                ControlArray(287) = Prop.FormatPlain(StringTable.GetString(1366132))
                ControlArray(296) = Prop.FormatPlain(StringTable.GetString(1366126))
                ControlArray(272) = Prop.FormatPlain(StringTable.GetString(1366088))
                ControlArray(25) = Prop.BuildRangeButton(_RangeType.Code, StringTable.GetString(1366193), StringTable.GetString(1366184), 174, 175)
                ' 1043 replaces the 3156 that branches 3445 to 3447 pass for slot 24.
                ControlArray(24) = Prop.BuildRangeButton(_RangeType.Name, StringTable.GetString(1362987), StringTable.GetString(1377479), 43, 1043)
                ControlArray(273) = Prop.FormatPlain(StringTable.GetString(1377596))
                FrameMngrCodeA = StringTable.GetString(1377538)
                FrameMngrCodeB = StringTable.GetString(1377643)
                FrameMngrCodeC = StringTable.GetString(1377629)
                FrameMngrCodeD = StringTable.GetString(1369928)
                Dim varkz(15) As String
                varkz(0) = FrameMngrCodeA
                varkz(1) = StringTable.GetString(1370042)
                varkz(2) = FrameMngrCodeB
                varkz(12) = StringTable.GetString(1370042)
                varkz(7) = FrameMngrCodeC
                varkz(15) = StringTable.GetString(1370042)
                varkz(8) = FrameMngrCodeD
                FrameManagerCode = Join(varkz, "")
                ControlArray(518) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3079, 3080, FrameManagerCode, _Height)
                ControlArray(8) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1369991), StringTable.GetString(1374509), 330, 1048)
                ControlArray(13) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(14) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(17) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 1048)
                ControlArray(519) = Prop.BuildRangeButton(_RangeType.Factor, StringTable.GetString(1377412), StringTable.GetString(1374509), 330, 1051)
                ControlArray(71) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 1052)
                FrameMngrCodeA = StringTable.GetString(1377491)
                FrameMngrCodeB = StringTable.GetString(1366161)
                FrameMngrCodeC = StringTable.GetString(1366232)
                FrameMngrCodeD = StringTable.GetString(1366231)
                FrameMngrCodeE = StringTable.GetString(1366322)
                Dim vars(24) As String
                vars(0) = FrameMngrCodeA
                vars(1) = StringTable.GetString(1370042)
                vars(2) = FrameMngrCodeB
                vars(12) = StringTable.GetString(1370042)
                vars(7) = FrameMngrCodeC
                vars(15) = StringTable.GetString(1370042)
                vars(8) = FrameMngrCodeD
                vars(6) = StringTable.GetString(1370042)
                vars(24) = FrameMngrCodeE
                FrameManagerCode = Join(vars, "")
                ControlArray(152) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3082, 3083, FrameManagerCode, _Height)
                ControlArray(398) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(520) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(521) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 3084)
                ControlArray(522) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 3085)
                ControlArray(7) = Prop.BuildRangeButton(_RangeType.Velue, StringTable.GetString(1377096), StringTable.GetString(1377205), 330, 3086)
                ControlArray(297) = Prop.FormatPlain(StringTable.GetString(1377207))
                ' Entry 1399427 replaces the 1403450 used by every other branch.
                ControlArray(282) = Prop.FormatRaw(StringTable.GetString(1399427))
                ' Slot 15 is an Account range here, with entry 1423748 and 315, not a ShortInt
                ' range. No range is built at slot 2 before PlaceNextButton.
                ControlArray(15) = Prop.BuildRangeButton(_RangeType.Account, StringTable.GetString(1363113), StringTable.GetString(1423748), 1197, 315)
                Prop.PlaceNextButton(245, 206)
                ControlArray(304) = Prop.FormatPlain(StringTable.GetString(1363192))
                ControlArray(3) = Prop.BuildLabelTextBasic(StringTable.GetString(1359957), 1, 207)
                ControlArray(30) = Prop.BuildLabelForIndex(28)
                Prop.GridSpecificationsA()
                ControlArray(28) = Prop.BuildSpread()
                Prop.GridSpecificationsB()
                PanelLayoutHelper.LayoutDefault(1, ControlArray, Prop)
                ControlArray(11) = Prop.BuildLabelA()
                ControlArray(98) = Prop.BuildLabelC()
                ControlArray(471) = Prop.FormatDefault()
                ControlArray(27) = Prop.BuildLabelB()
                ControlArray(136) = Prop.TextHeadingC()
                Prop.SetMargins(309, 206)
                ControlArray(448) = Prop.MakeTitle(StringTable.GetString(1403881), 15, 210, 211, 0, 0, 0)
                ControlArray(65) = Prop.MakeTitle(StringTable.GetString(1366193), 15, 210, 211, 0, 0, 0)
                ControlArray(180) = Prop.MakeTitle(StringTable.GetString(1362987), 15, 210, 211, 0, 0, 0)
                ' The title run skips slot 299 and goes straight from 180 to 738.
                ControlArray(738) = Prop.MakeTitle(StringTable.GetString(1373350), 15, 210, 211, 0, 0, 0)
                ControlArray(472) = Prop.MakeTitle(StringTable.GetString(1373473), 15, 210, 211, 0, 0, 0)
                ControlArray(72) = Prop.MakeTitle(StringTable.GetString(1373178), 15, 210, 211, 0, 0, 0)
                ControlArray(307) = Prop.FormatPlain(StringTable.GetString(1373142))
                ControlArray(48) = Prop.BuildFullButtonHeight(_ButtonType.CommandButton, StringTable.GetString(1363001), StringTable.GetString(1363007), 187, 0, 141)
                ' 3503 is used only in this branch.
                PanelLayoutHelper.LayoutGridB(3503, ControlArray, Prop, 85, 1)
                Prop.SetPageVisibility(218, 85, True)
                ControlArray(278) = Prop.TextHeadingE()
                Prop.SetMargins(309, 206)
                ControlArray(41) = Prop.MakeFooter(StringTable.GetString(1366193), 15, 210, 219, 0, 0, 0)
                ControlArray(42) = Prop.MakeFooter(StringTable.GetString(1362987), 15, 210, 219, 0, 0, 0)
                ' The footer run skips slot 750 and goes straight from 42 to 737. The top slot
                ' allocated by ReDim therefore stays Nothing here.
                ControlArray(737) = Prop.MakeFooter(StringTable.GetString(1373350), 15, 210, 219, 0, 0, 0)
                ControlArray(474) = Prop.MakeFooter(StringTable.GetString(1373473), 15, 210, 219, 0, 0, 0)
                ControlArray(657) = Prop.MakeFooter(StringTable.GetString(1373178), 15, 210, 219, 0, 0, 0)
                ControlArray(121) = Prop.FormatPlain(StringTable.GetString(1377722))
                Prop.SavePage()
                Prop.SetMargins(89, 309)
                ControlArray(85) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1377143), StringTable.GetString(1377134), 3151, 223)
                ControlArray(194) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1371744), StringTable.GetString(1371747), 1023, 223)
                ControlArray(55) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372135), StringTable.GetString(1372110), 558, 223)
                ControlArray(51) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372097), StringTable.GetString(1369558), 561, 223)
                ControlArray(563) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369662), StringTable.GetString(1369895), 703, 223)
                ' Entry 1417149 replaces 1369881 as this toggle's first caption. Branch 3449 uses
                ' the same replacement.
                ControlArray(658) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1417149), StringTable.GetString(1369874), 3092, 223)
                Prop.RestorePage()
                Prop.LayoutColumns(136, 206, 309)
                ControlArray(115) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1362987), StringTable.GetString(1366126), 225, 223)
                ControlArray(60) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1366193), StringTable.GetString(1366132), 224, 223)
                ' The toggles end with 116 and 58 and omit slot 57, matching the missing 1408101
                ' title and footer in this branch.
                ControlArray(116) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1373350), StringTable.GetString(1401229), 3094, 223)
                ControlArray(58) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1401216), StringTable.GetString(1401557), 3099, 223)

            ' This branch matches 3447 apart from an extra text slot 295, an extra SuperButton at
            ' slot 18, slot 24's last number, slot 2's type and numbers, slot 15's last number,
            ' and toggle 658's caption.
            Case 3449
                FrameCode = StringTable.GetString(1371683)
                NumberOfControls = 750 : ReDim ControlArray(NumberOfControls) : Prop.SetPageVisibility(708, 160, True)
                Dim FrameMngrCodeA, FrameMngrCodeB, FrameMngrCodeC, FrameMngrCodeD, FrameMngrCodeE, FrameMngrCodeF As String
                FrameMngrCodeA = StringTable.GetString(1373190)
                FrameMngrCodeD = StringTable.GetString(1373369)
                FrameMngrCodeE = StringTable.GetString(1366648)
                FrameMngrCodeF = StringTable.GetString(1385954)
                Dim varss(14) As String
                varss(0) = FrameMngrCodeE
                varss(1) = StringTable.GetString(1370042)
                varss(2) = FrameMngrCodeF
                varss(12) = StringTable.GetString(1370042)
                varss(7) = FrameMngrCodeA
                FrameManagerCode = Join(varss, "")
                ControlArray(1) = Prop.FormatCellRange(1, 3078, 1094, Prop.BuildFrameManager(FrameManagerCode, ""), 116)
                ControlArray(164) = Prop.BuildTextBox(StringTable.GetString(1377446), 165, 161, 0, 1)
                ControlArray(166) = Prop.BuildTextBox(StringTable.GetString(1366136), 165, 68, 0, 1)
                ' Slot 295 and the SuperButton at slot 18 are built only in this branch, after the
                ' text boxes and before the plain text slots.
                ControlArray(295) = Prop.FormatPlain(StringTable.GetString(1435219))
                ' This SuperButton passes an empty frame code and a literal height of 353. No Join
                ' feeds it, so FrameManagerCode does not need to be set before this line. Its
                ' numbers, 3504 and 3505, continue past the 3500 to 3503 used by LayoutGridB.
                ControlArray(18) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1436447), 0, 3504, 3505, "", 353)
                ControlArray(287) = Prop.FormatPlain(StringTable.GetString(1366132))
                ControlArray(296) = Prop.FormatPlain(StringTable.GetString(1366126))
                ControlArray(272) = Prop.FormatPlain(StringTable.GetString(1366088))
                ControlArray(25) = Prop.BuildRangeButton(_RangeType.Code, StringTable.GetString(1366193), StringTable.GetString(1366184), 174, 175)
                ' 2227 is the last argument here, compared with 3156 in branches 3445 to 3447 and
                ' 1043 in branch 3448.
                ControlArray(24) = Prop.BuildRangeButton(_RangeType.Name, StringTable.GetString(1362987), StringTable.GetString(1377479), 43, 2227)
                ControlArray(273) = Prop.FormatPlain(StringTable.GetString(1377596))
                FrameMngrCodeA = StringTable.GetString(1377538)
                FrameMngrCodeB = StringTable.GetString(1377643)
                FrameMngrCodeC = StringTable.GetString(1377629)
                FrameMngrCodeD = StringTable.GetString(1369928)
                Dim varkz(15) As String
                varkz(0) = FrameMngrCodeA
                varkz(1) = StringTable.GetString(1370042)
                varkz(2) = FrameMngrCodeB
                varkz(12) = StringTable.GetString(1370042)
                varkz(7) = FrameMngrCodeC
                varkz(15) = StringTable.GetString(1370042)
                varkz(8) = FrameMngrCodeD
                FrameManagerCode = Join(varkz, "")
                ControlArray(518) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3079, 3080, FrameManagerCode, _Height)
                ControlArray(8) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1369991), StringTable.GetString(1374509), 330, 1048)
                ControlArray(13) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(14) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(17) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 1049)
                ControlArray(519) = Prop.BuildRangeButton(_RangeType.Factor, StringTable.GetString(1377412), StringTable.GetString(1374509), 330, 1051)
                ControlArray(71) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 1052)
                FrameMngrCodeA = StringTable.GetString(1377491)
                FrameMngrCodeB = StringTable.GetString(1366161)
                FrameMngrCodeC = StringTable.GetString(1366232)
                FrameMngrCodeD = StringTable.GetString(1366231)
                FrameMngrCodeE = StringTable.GetString(1366322)
                Dim vars(24) As String
                vars(0) = FrameMngrCodeA
                vars(1) = StringTable.GetString(1370042)
                vars(2) = FrameMngrCodeB
                vars(12) = StringTable.GetString(1370042)
                vars(7) = FrameMngrCodeC
                vars(15) = StringTable.GetString(1370042)
                vars(8) = FrameMngrCodeD
                vars(6) = StringTable.GetString(1370042)
                vars(24) = FrameMngrCodeE
                FrameManagerCode = Join(vars, "")
                ControlArray(152) = Prop.BuildTypedButtonHeight(_ButtonType.SuperButton, StringTable.GetString(1370024), 0, 3082, 3083, FrameManagerCode, _Height)
                ControlArray(398) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1373208), StringTable.GetString(1374509), 330, 3081)
                ControlArray(520) = Prop.BuildRangeButton(_RangeType.Financial, StringTable.GetString(1360057), StringTable.GetString(1374509), 330, 1050)
                ControlArray(521) = Prop.BuildRangeButton(_RangeType.Accounting, StringTable.GetString(1360364), StringTable.GetString(1363081), 645, 3084)
                ControlArray(522) = Prop.BuildRangeButton(_RangeType.AccountingValue, StringTable.GetString(1360563), StringTable.GetString(1366031), 649, 3085)
                ControlArray(7) = Prop.BuildRangeButton(_RangeType.Velue, StringTable.GetString(1377096), StringTable.GetString(1377205), 330, 3086)
                ControlArray(297) = Prop.FormatPlain(StringTable.GetString(1377207))
                ControlArray(282) = Prop.FormatRaw(StringTable.GetString(1403450))
                ' Slot 2 is a ShortInt range with entry 1414242, the 1393557 caption shared with
                ' branch 3447, and 1037.
                ControlArray(2) = Prop.BuildRangeButton(_RangeType.ShortInt, StringTable.GetString(1414242), StringTable.GetString(1393557), 2759, 1037)
                ' 3506 follows the 3504 and 3505 used by the slot 18 button in this branch.
                ControlArray(15) = Prop.BuildRangeButton(_RangeType.ShortInt, StringTable.GetString(1363113), StringTable.GetString(1393643), 1197, 3506)
                Prop.PlaceNextButton(245, 206)
                ControlArray(304) = Prop.FormatPlain(StringTable.GetString(1363192))
                ControlArray(3) = Prop.BuildLabelTextBasic(StringTable.GetString(1359957), 1, 207)
                ControlArray(30) = Prop.BuildLabelForIndex(28)
                Prop.GridSpecificationsA()
                ControlArray(28) = Prop.BuildSpread()
                Prop.GridSpecificationsB()
                PanelLayoutHelper.LayoutDefault(1, ControlArray, Prop)
                ControlArray(11) = Prop.BuildLabelA()
                ControlArray(98) = Prop.BuildLabelC()
                ControlArray(471) = Prop.FormatDefault()
                ControlArray(27) = Prop.BuildLabelB()
                ControlArray(136) = Prop.TextHeadingC()
                Prop.SetMargins(309, 206)
                ControlArray(448) = Prop.MakeTitle(StringTable.GetString(1403881), 15, 210, 211, 0, 0, 0)
                ControlArray(65) = Prop.MakeTitle(StringTable.GetString(1366193), 15, 210, 211, 0, 0, 0)
                ControlArray(180) = Prop.MakeTitle(StringTable.GetString(1362987), 15, 210, 211, 0, 0, 0)
                ControlArray(299) = Prop.MakeTitle(StringTable.GetString(1408101), 15, 210, 211, 0, 0, 0)
                ControlArray(738) = Prop.MakeTitle(StringTable.GetString(1373350), 15, 210, 211, 0, 0, 0)
                ControlArray(472) = Prop.MakeTitle(StringTable.GetString(1373473), 15, 210, 211, 0, 0, 0)
                ControlArray(72) = Prop.MakeTitle(StringTable.GetString(1373178), 15, 210, 211, 0, 0, 0)
                ControlArray(307) = Prop.FormatPlain(StringTable.GetString(1373142))
                ControlArray(48) = Prop.BuildFullButtonHeight(_ButtonType.CommandButton, StringTable.GetString(1363001), StringTable.GetString(1363007), 187, 0, 141)
                ' This repeats the 3502 used by branch 3447, so those two branches share this
                ' layout argument.
                PanelLayoutHelper.LayoutGridB(3502, ControlArray, Prop, 85, 1)
                Prop.SetPageVisibility(218, 85, True)
                ControlArray(278) = Prop.TextHeadingE()
                Prop.SetMargins(309, 206)
                ControlArray(41) = Prop.MakeFooter(StringTable.GetString(1366193), 15, 210, 219, 0, 0, 0)
                ControlArray(42) = Prop.MakeFooter(StringTable.GetString(1362987), 15, 210, 219, 0, 0, 0)
                ControlArray(750) = Prop.MakeFooter(StringTable.GetString(1408101), 15, 210, 219, 0, 0, 0)
                ControlArray(737) = Prop.MakeFooter(StringTable.GetString(1373350), 15, 210, 219, 0, 0, 0)
                ControlArray(474) = Prop.MakeFooter(StringTable.GetString(1373473), 15, 210, 219, 0, 0, 0)
                ControlArray(657) = Prop.MakeFooter(StringTable.GetString(1373178), 15, 210, 219, 0, 0, 0)
                ControlArray(121) = Prop.FormatPlain(StringTable.GetString(1377722))
                Prop.SavePage()
                Prop.SetMargins(89, 309)
                ControlArray(85) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1377143), StringTable.GetString(1377134), 3151, 223)
                ControlArray(194) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1371744), StringTable.GetString(1371747), 1023, 223)
                ControlArray(55) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372135), StringTable.GetString(1372110), 558, 223)
                ControlArray(51) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1372097), StringTable.GetString(1369558), 561, 223)
                ControlArray(563) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1369662), StringTable.GetString(1369895), 703, 223)
                ' This uses the same 1417149 first caption as branch 3448.
                ControlArray(658) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1417149), StringTable.GetString(1369874), 3092, 223)
                Prop.RestorePage()
                Prop.LayoutColumns(136, 206, 309)
                ControlArray(115) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1362987), StringTable.GetString(1366126), 225, 223)
                ControlArray(60) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1366193), StringTable.GetString(1366132), 224, 223)
                ' Toggle 57 matches branch 3447's, with 1408101, 1408322 and 3093. It is the last
                ' caption-specific toggle before the shared 116 and 58.
                ControlArray(57) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1408101), StringTable.GetString(1408322), 3093, 223)
                ControlArray(116) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1373350), StringTable.GetString(1401229), 3094, 223)
                ' This is the last assignment in the method. After it, the Select ends and the
                ' ByRef outputs are returned exactly as filled, with no checks on slots left
                ' Nothing.
                ControlArray(58) = Prop.BuildButtonBasic(_ButtonType.ToggleButton, StringTable.GetString(1401216), StringTable.GetString(1401557), 3099, 223)

        End Select
    End Sub

End Module
