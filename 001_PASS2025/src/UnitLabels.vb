' Fills a caller-supplied String array for one of six hand-written layouts, chosen by how far ITEM
' lies above a base value from ConstantHashValue. Each handled case sets tstr and n_lbl and
' reallocates _lbl. It then drives td through one phase order: SetPageVisibility, a first batch of
' labels and buttons inside a first tab, then titles and a call to PanelLayoutHelper.LayoutPanel.
' After that come a second tab with footers, and two button blocks separated by
' SavePage/RestorePage and LayoutColumns. Every number is a ConstantHashValue lookup and almost
' every text a GetText lookup, so the layouts differ only in which lookups they pass and which
' slots they fill. Any state the calls leave in td is seen by the calls after them, so keep the
' source order when editing.
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Friend, so the procedure is reachable only inside this assembly. The module declares no fields,
''' so nothing persists between calls. Results leave only through the ByRef parameters and through
''' whatever the calls on td do.
''' </summary>
Friend Module UnitLabels

    ''' <summary>
    ''' Dispatches over six hand-written layouts. The branch chosen from ITEM writes tstr and n_lbl,
    ''' then fills a freshly allocated _lbl, each slot taking the value returned by a call on td.
    ''' ITEM is ByRef but only read. _lbl need not be allocated on entry, because every handled case
    ''' reallocates it before its first write. td is ByRef too, so the caller's own variable
    ''' receives every call in source order.
    ''' </summary>
    Public Sub RunBuildStep(ByRef ITEM As Integer, ByRef tstr As String, ByRef n_lbl As Integer, ByRef _lbl As String(), ByRef td As PanelLayoutHelper.PanelState)

        ' Subtracting the looked-up base turns ITEM into a zero-based case number. ITEM equal to
        ' the base plus 3 gives 3 and runs the Case 3 branch. ITEM equal to the base minus 1 gives
        ' -1 and falls to Case Else, as does the base plus 6 or more. The handled offsets are
        ' contiguous from 0 to 5.
        Select Case ITEM - ConstantHashValue(3319)

            ' Case 0 is the pattern that cases 1, 4 and 5 vary: the same n_lbl lookup, the same
            ' first-tab arguments and the same phase order, with texts, lookups and a few slots
            ' swapped. Cases 2 and 3 use the larger n_lbl and a different slot layout for the
            ' shared texts.
            Case 0

                ' Every handled case assigns tstr the same GetText(1614740) text. tstr therefore
                ' does not tell the layouts apart; n_lbl and the contents of _lbl do.
                tstr = GetText(1614740)
                ' n_lbl comes from ConstantHashValue(158) in cases 0, 1, 4 and 5, and from
                ' ConstantHashValue(301) in cases 2 and 3. The same lookup is later used as a slot
                ' index, so the array sized from n_lbl must reach index n_lbl itself.
                n_lbl = ConstantHashValue(158)

                ' ReDim without Preserve replaces whatever array the caller passed with a new one.
                ' Its upper bound is n_lbl plus the looked-up increment minus 1, so it holds n_lbl
                ' plus that increment elements. Illustration only: were n_lbl 60 and the increment
                ' 1, the bound would be 60 and indices 0 to 60 would be valid. Elements start as
                ' Nothing, so any slot this case never assigns reaches the caller as Nothing.
                ReDim _lbl(n_lbl + ConstantHashValue(1) - 1)

                ' SetPageVisibility runs before any slot is filled. Its Boolean argument is the
                ' comparison of ConstantHashValue(1) with zero, true whenever that lookup is
                ' nonzero. The first argument is what differs between layouts here: the lookup of
                ' 306 in case 0, 507 in case 1, 169 in cases 2 and 3, and 1105 in cases 4 and 5.
                td.SetPageVisibility(ConstantHashValue(306), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' GetKeyValue is evaluated first as an argument, and its result then goes into
                ' FormatCellWithValue with a per-case cell lookup (3963 here; 3966, 3969, 3972 and
                ' 3974 in later cases). Every case reads a different key text except case 5, which
                ' reuses this case's GetText(1614820). The result fills slot ConstantHashValue(1).
                _lbl(ConstantHashValue(1)) = td.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3963), td.GetKeyValue(GetText(1614820), ""), ConstantHashValue(353))

                ' The two fixed labels are identical in all six cases: same texts, same lookups
                ' and same slots ConstantHashValue(164) and ConstantHashValue(166). They differ
                ' from each other only in the third argument, the lookup of 161 versus 68.
                _lbl(ConstantHashValue(164)) = td.BuildFixedLabel(GetText(1621044), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                _lbl(ConstantHashValue(166)) = td.BuildFixedLabel(GetText(1621019), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                ' These plain texts use slots ConstantHashValue(23) and ConstantHashValue(35)
                ' here. Cases 2 and 3 keep 23 but move the second text to ConstantHashValue(272),
                ' and move the texts at 36, 37 and 39 to 273, 297 and 298. The slot holding a
                ' given text therefore depends on which layout ran.
                _lbl(ConstantHashValue(23)) = td.FormatPlain(GetText(1621088))
                _lbl(ConstantHashValue(35)) = td.FormatPlain(GetText(1621094))
                ' CType from the looked-up Integer to Enums._RangeType does not check that the
                ' value is a defined member of the enum. Each BuildRangeButton call takes that
                ' kind, two texts and two lookups. The pair at slots ConstantHashValue(25) and
                ' ConstantHashValue(24) recurs unchanged in every case.
                _lbl(ConstantHashValue(25)) = td.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetText(1619184), GetText(1619165), ConstantHashValue(174), ConstantHashValue(175))
                _lbl(ConstantHashValue(24)) = td.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetText(1619154), GetText(1619145), ConstantHashValue(43), ConstantHashValue(176))

                ' Cases 0 and 1 use these two texts. Cases 4 and 5 put GetText(1687052) and
                ' GetText(1687196) in the same slots, while cases 2 and 3 keep these texts but
                ' place them at slots 273 and 297.
                _lbl(ConstantHashValue(36)) = td.FormatPlain(GetText(1619139))
                _lbl(ConstantHashValue(37)) = td.FormatRaw(GetText(1619543))

                ' The slot ConstantHashValue(14) button keeps range kind 177 in every case, but
                ' its first text and last lookup vary. Here it is GetText(1619647) with 1396, also
                ' used by case 2, which swaps the second text for GetText(1641616). Cases 1 and 3
                ' use GetText(1648168) with 1256, and cases 4 and 5 use GetText(1687283) with
                ' 1399.
                _lbl(ConstantHashValue(14)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1619647), GetText(1619807), ConstantHashValue(178), ConstantHashValue(1396))
                ' The indexed variant adds a third text and a trailing lookup. Cases 0, 2, 4 and 5
                ' store one in slot ConstantHashValue(236); cases 1 and 3 build a different one
                ' into slot ConstantHashValue(80) instead. The third text here, GetText(1619864),
                ' is also the second text of the slot-115 button in the last block. The second
                ' text, GetText(1619883), reappears on the slot-54 button.
                _lbl(ConstantHashValue(236)) = td.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetText(1619786), GetText(1619883), ConstantHashValue(829), ConstantHashValue(1340), GetText(1619864), ConstantHashValue(0))
                _lbl(ConstantHashValue(39)) = td.FormatRaw(GetText(1619866))
                ' Mirrors the slot-14 button: same kind lookup 177 and second text, with first
                ' text and last lookup varying. It is GetText(1618726) with 1330 here and in case
                ' 2, GetText(1648134) with 1377 in cases 1 and 3, and GetText(1674031) with 1398
                ' in cases 4 and 5.
                _lbl(ConstantHashValue(7)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1618726), GetText(1618773), ConstantHashValue(181), ConstantHashValue(1330))

                ' Slots ConstantHashValue(190) and ConstantHashValue(191) hold a plain text and a
                ' tool button in cases 0, 1, 4 and 5. Cases 2 and 3 put the same text at slot 304
                ' and a tool button with kind lookup 12 instead of 8 at slot 233. As with the
                ' range kinds, the CType to Enums._ToolButton does not validate the number.
                _lbl(ConstantHashValue(190)) = td.FormatPlain(GetText(1607099))
                _lbl(ConstantHashValue(191)) = td.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))

                ' In cases 0 and 1 this range button and the typed button after it share the first
                ' text GetText(1607095). Cases 4 and 5 give them separate texts, GetText(1672560)
                ' and GetText(1672518). They also change the range button's last lookup: 1253 in
                ' case 4 and 1267 in case 5, against 1343 here.
                _lbl(ConstantHashValue(17)) = td.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetText(1607095), GetText(1607044), ConstantHashValue(283), ConstantHashValue(1343))
                ' BuildTypedButtonHeight receives a literal text argument here, where cases 2 and
                ' 3 pass the value read by GetKeyValue. Slot ConstantHashValue(135) is written
                ' only by cases 0, 1, 4 and 5.
                _lbl(ConstantHashValue(135)) = td.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1607095), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))

                ' Slot ConstantHashValue(2) keeps this text pair in cases 0, 1, 4 and 5, but its
                ' last lookup changes: 2695 here and in case 1, 1412 in cases 4 and 5. Cases 2 and
                ' 3 build it with range kind 92, first text GetText(1664065) and last lookup 2095.
                _lbl(ConstantHashValue(2)) = td.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetText(1607159), GetText(1607122), ConstantHashValue(194), ConstantHashValue(2695))
                ' Slot ConstantHashValue(8) closes the first batch before the tab opens. Cases 0
                ' to 3 build it with kind 114 and this text pair. Cases 4 and 5 switch to kind
                ' 111, first text GetText(1672790) and second text GetText(1644183).
                _lbl(ConstantHashValue(8)) = td.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetText(1607523), GetText(1619145), ConstantHashValue(187), ConstantHashValue(3788))

                ' BeginTab gets (141, 206) here and in cases 1, 4 and 5, and (149, 206) in cases 2
                ' and 3. Each case passes the same pair to its first SetMargins call after the
                ' second tab.
                td.BeginTab(ConstantHashValue(141), ConstantHashValue(206))
                _lbl(ConstantHashValue(28)) = td.FormatPlain(GetText(1607495))
                ' BuildLabelTextBasic, BuildLabelForIndex and the option below form the same trio
                ' in every case. The first of them moves from slot ConstantHashValue(28) to 294 in
                ' cases 2 and 3.
                _lbl(ConstantHashValue(3)) = td.BuildLabelTextBasic(GetText(1607588), ConstantHashValue(1), ConstantHashValue(207))
                ' The index argument ConstantHashValue(16) is the same lookup used as the slot of
                ' the option built just below. This label and that option therefore refer to one
                ' slot number; changing one lookup without the other breaks that match.
                _lbl(ConstantHashValue(30)) = td.BuildLabelForIndex(ConstantHashValue(16))

                ' The option is the only call placed between BeginGroup and EndGroup in this case.
                ' The grouping calls return nothing and write no slot.
                td.BeginGroup()
                _lbl(ConstantHashValue(16)) = td.BuildOption()
                td.EndGroup()

                ' These three label calls and the two format calls below take no arguments, so
                ' this code passes them nothing that distinguishes the layouts. Cases 2 and 3
                ' store BuildLabelC, FormatDefault and TextHeadingC at slots 98, 42 and 307
                ' instead of 209, 158 and 105.
                _lbl(ConstantHashValue(208)) = td.BuildLabelA()
                _lbl(ConstantHashValue(209)) = td.BuildLabelC()
                ' This slot uses the same lookup as n_lbl, so it is the element at index n_lbl.
                ' The ReDim above makes room for it only when its added increment is at least 1, a
                ' relation that must hold if either lookup changes.
                _lbl(ConstantHashValue(158)) = td.FormatDefault()
                _lbl(ConstantHashValue(27)) = td.BuildLabelB()
                _lbl(ConstantHashValue(105)) = td.TextHeadingC()

                ' Each MakeTitle call shares one tail: the lookups of 15, 210, 211 and then 0
                ' three times; only text and slot vary. The texts line up with the footer block,
                ' which passes 219 in place of 211, and with the first button block. For example,
                ' GetText(1619184) becomes title slot 65, footer slot 41 and button slot 117.
                _lbl(ConstantHashValue(65)) = td.MakeTitle(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(120)) = td.MakeTitle(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(147)) = td.MakeTitle(GetText(1607560), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(110)) = td.MakeTitle(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(98)) = td.MakeTitle(GetText(1612413), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(340)) = td.MakeTitle(GetText(1610203), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The titles at slots ConstantHashValue(220) and ConstantHashValue(213) carry
                ' GetText(1635868) and GetText(1635955). The same texts label the slot-51 and
                ' slot-233 buttons of the second button block, not the first.
                _lbl(ConstantHashValue(220)) = td.MakeTitle(GetText(1635868), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(213)) = td.MakeTitle(GetText(1635955), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot ConstantHashValue(215) takes a plain text right after the titles in cases
                ' 0, 1, 4 and 5; cases 2 and 3 place the same text at slot 295.
                _lbl(ConstantHashValue(215)) = td.FormatPlain(GetText(1636051))
                ' The last item before layout is a spaced button with a literal second text. It
                ' ends with ConstantHashValue(141), the same lookup that opened the first tab.
                ' Cases 2 and 3 fill slot ConstantHashValue(48) with BuildFullButtonHeight
                ' instead, passing this button's text as their second text.
                _lbl(ConstantHashValue(48)) = td.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetText(1636046), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))

                ' LayoutPanel is the first call that receives _lbl, and it comes midway. Only
                ' slots assigned so far hold values; those filled later in this case (heading,
                ' footers, buttons) are still Nothing. The panel lookup is 3964 here and in case
                ' 4, and 3967, 3971, 3973 and 3975 in cases 1, 2, 3 and 5. Its last argument,
                ' ConstantHashValue(85), is also the second argument of the next BeginTab.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3964), _lbl, td, ConstantHashValue(85))

                ' The second tab opens directly after layout with the pair ConstantHashValue(218)
                ' and ConstantHashValue(85) in every case.
                td.BeginTab(ConstantHashValue(218), ConstantHashValue(85))
                _lbl(ConstantHashValue(64)) = td.TextHeadingE()
                ' In cases 0, 1, 4 and 5 SavePage follows the heading at once. Cases 2 and 3 go
                ' straight from the heading to SetMargins, so their only SavePage is the one after
                ' the footers.
                td.SavePage()

                ' Repeats the pair given to the first BeginTab, ahead of the footer block.
                td.SetMargins(ConstantHashValue(141), ConstantHashValue(206))

                ' The six footers take the first four title texts in title order plus two further
                ' texts. They share the tail 15, 210, 219 and three zeros, which differs from the
                ' title tail only in its third value.
                _lbl(ConstantHashValue(41)) = td.MakeFooter(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(21)) = td.MakeFooter(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(118)) = td.MakeFooter(GetText(1607560), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(108)) = td.MakeFooter(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The last two footers use GetText(1636256) and GetText(1634367). Case 5 replaces
                ' the second with GetText(1645958) and adds a seventh footer at slot 119.
                _lbl(ConstantHashValue(45)) = td.MakeFooter(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(114)) = td.MakeFooter(GetText(1634367), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Every case closes its footer block by writing GetText(1634344) to slot
                ' ConstantHashValue(121).
                _lbl(ConstantHashValue(121)) = td.FormatPlain(GetText(1634344))

                ' SavePage runs after the footers and before the button margins are set; the
                ' RestorePage after the first button block comes after it.
                td.SavePage()

                ' Both button blocks end their setup with ConstantHashValue(309): here as the
                ' second SetMargins argument, and below as the third LayoutColumns argument. The
                ' same holds in all six cases.
                td.SetMargins(ConstantHashValue(141), ConstantHashValue(309))

                ' Each BuildButtonBasic gets button kind 7, a text, a second text, its own lookup
                ' and the shared closing lookup ConstantHashValue(223). The first four reuse the
                ' first four title texts in order. Button slots 117, 11, 85 and 57 thus pair with
                ' title slots 65, 120, 147 and 110.
                _lbl(ConstantHashValue(117)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619184), GetText(1623727), ConstantHashValue(224), ConstantHashValue(223))
                _lbl(ConstantHashValue(11)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619154), GetText(1622224), ConstantHashValue(225), ConstantHashValue(223))
                _lbl(ConstantHashValue(85)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607560), GetText(1626675), ConstantHashValue(873), ConstantHashValue(223))
                _lbl(ConstantHashValue(57)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607556), GetText(1626678), ConstantHashValue(874), ConstantHashValue(223))
                ' These three buttons carry texts with no title or footer. They are built in cases
                ' 0 and 1 only; case 4 ends this block after four buttons, and case 5 adds one for
                ' GetText(1645958) instead.
                _lbl(ConstantHashValue(56)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1626665), GetText(1626651), ConstantHashValue(875), ConstantHashValue(223))
                _lbl(ConstantHashValue(58)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1626653), GetText(1626916), ConstantHashValue(3965), ConstantHashValue(223))
                _lbl(ConstantHashValue(59)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1626903), GetText(1626967), ConstantHashValue(849), ConstantHashValue(223))

                ' RestorePage sits between the two button blocks, after the buttons above and
                ' before LayoutColumns sets up the next ones.
                td.RestorePage()

                ' The first LayoutColumns argument is ConstantHashValue(136) in every case except
                ' case 2, which passes 71. The middle argument varies: 146 here, 89 in cases 1 and
                ' 4, 32 in cases 2 and 3, 147 in case 5.
                td.LayoutColumns(ConstantHashValue(136), ConstantHashValue(146), ConstantHashValue(309))

                ' The slot-115 button pairs GetText(1627060) with GetText(1619864), the extra text
                ' of the indexed range button. The slot-54 button likewise carries
                ' GetText(1619883), that button's second text. This slot-115 button recurs in
                ' cases 1, 4 and 5, and case 3 builds it at slot 58.
                _lbl(ConstantHashValue(115)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627060), GetText(1619864), ConstantHashValue(1402), ConstantHashValue(223))
                _lbl(ConstantHashValue(54)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627045), GetText(1619883), ConstantHashValue(850), ConstantHashValue(223))
                ' Slot ConstantHashValue(55) holds GetText(1627127) with lookup 1401. Case 2
                ' builds this same button at slot 11, and case 0's slot-54 button at slot 116.
                _lbl(ConstantHashValue(55)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627127), GetText(1649727), ConstantHashValue(1401), ConstantHashValue(223))
                _lbl(ConstantHashValue(51)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1635868), GetText(1649714), ConstantHashValue(880), ConstantHashValue(223))
                ' A button with this text, second text and lookup 859 also fills slot 233 in cases
                ' 1 and 4. Case 5 builds slot 233 in its first block with GetText(1645958), and
                ' cases 2 and 3 use slot 233 for the tool button.
                _lbl(ConstantHashValue(233)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1635955), GetText(1649790), ConstantHashValue(859), ConstantHashValue(223))

            ' Follows case 0 step for step, but differs in the visibility lookup and the key and
            ' cell lookups. It also differs in the slot-14 and slot-7 texts and lookups, the
            ' indexed button (slot 80 instead of 236), the panel lookup and the LayoutColumns
            ' middle value. Its second button block holds four buttons instead of five.
            Case 1

                tstr = GetText(1614740)
                n_lbl = ConstantHashValue(158)

                ReDim _lbl(n_lbl + ConstantHashValue(1) - 1)

                td.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Key text GetText(1649957) and cell lookup 3966 are used only by this case.
                _lbl(ConstantHashValue(1)) = td.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3966), td.GetKeyValue(GetText(1649957), ""), ConstantHashValue(353))

                _lbl(ConstantHashValue(164)) = td.BuildFixedLabel(GetText(1621044), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                _lbl(ConstantHashValue(166)) = td.BuildFixedLabel(GetText(1621019), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                _lbl(ConstantHashValue(23)) = td.FormatPlain(GetText(1621088))
                _lbl(ConstantHashValue(35)) = td.FormatPlain(GetText(1621094))
                _lbl(ConstantHashValue(25)) = td.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetText(1619184), GetText(1619165), ConstantHashValue(174), ConstantHashValue(175))
                _lbl(ConstantHashValue(24)) = td.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetText(1619154), GetText(1619145), ConstantHashValue(43), ConstantHashValue(176))

                _lbl(ConstantHashValue(36)) = td.FormatPlain(GetText(1619139))
                _lbl(ConstantHashValue(37)) = td.FormatRaw(GetText(1619543))

                ' Case 3 builds this same slot-14 button and the slot-7 button below, with lookups
                ' 1256 and 1377.
                _lbl(ConstantHashValue(14)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1648168), GetText(1619807), ConstantHashValue(178), ConstantHashValue(1256))
                _lbl(ConstantHashValue(39)) = td.FormatRaw(GetText(1619866))
                _lbl(ConstantHashValue(7)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1648134), GetText(1618773), ConstantHashValue(181), ConstantHashValue(1377))

                ' Slot ConstantHashValue(80) takes the indexed button here and in case 3, with
                ' range kind 743 and extra text GetText(1649714). Cases 0, 4 and 5 use that text
                ' as the second text of the slot-51 button. No call in this case writes slot
                ' ConstantHashValue(236).
                _lbl(ConstantHashValue(80)) = td.BuildRangeButtonIndexed(CType(ConstantHashValue(743), Enums._RangeType), GetText(1648312), GetText(1648269), ConstantHashValue(831), ConstantHashValue(1380), GetText(1649714), ConstantHashValue(0))
                _lbl(ConstantHashValue(190)) = td.FormatPlain(GetText(1607099))
                _lbl(ConstantHashValue(191)) = td.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))

                _lbl(ConstantHashValue(17)) = td.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetText(1607095), GetText(1607044), ConstantHashValue(283), ConstantHashValue(1343))
                _lbl(ConstantHashValue(135)) = td.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1607095), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))

                _lbl(ConstantHashValue(2)) = td.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetText(1607159), GetText(1607122), ConstantHashValue(194), ConstantHashValue(2695))
                _lbl(ConstantHashValue(8)) = td.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetText(1607523), GetText(1619145), ConstantHashValue(187), ConstantHashValue(3788))

                td.BeginTab(ConstantHashValue(141), ConstantHashValue(206))
                _lbl(ConstantHashValue(28)) = td.FormatPlain(GetText(1607495))
                _lbl(ConstantHashValue(3)) = td.BuildLabelTextBasic(GetText(1607588), ConstantHashValue(1), ConstantHashValue(207))
                _lbl(ConstantHashValue(30)) = td.BuildLabelForIndex(ConstantHashValue(16))

                td.BeginGroup()
                _lbl(ConstantHashValue(16)) = td.BuildOption()
                td.EndGroup()

                _lbl(ConstantHashValue(208)) = td.BuildLabelA()
                _lbl(ConstantHashValue(209)) = td.BuildLabelC()
                _lbl(ConstantHashValue(158)) = td.FormatDefault()
                _lbl(ConstantHashValue(27)) = td.BuildLabelB()
                _lbl(ConstantHashValue(105)) = td.TextHeadingC()

                _lbl(ConstantHashValue(65)) = td.MakeTitle(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(120)) = td.MakeTitle(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(147)) = td.MakeTitle(GetText(1607560), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(110)) = td.MakeTitle(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(98)) = td.MakeTitle(GetText(1612413), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(340)) = td.MakeTitle(GetText(1610203), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(220)) = td.MakeTitle(GetText(1635868), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(213)) = td.MakeTitle(GetText(1635955), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(215)) = td.FormatPlain(GetText(1636051))
                _lbl(ConstantHashValue(48)) = td.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetText(1636046), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))

                ' Unlike case 4, which reuses case 0's panel lookup, this case has its own, 3967.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3967), _lbl, td, ConstantHashValue(85))

                td.BeginTab(ConstantHashValue(218), ConstantHashValue(85))
                _lbl(ConstantHashValue(64)) = td.TextHeadingE()
                td.SavePage()

                td.SetMargins(ConstantHashValue(141), ConstantHashValue(206))

                _lbl(ConstantHashValue(41)) = td.MakeFooter(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(21)) = td.MakeFooter(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(118)) = td.MakeFooter(GetText(1607560), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(108)) = td.MakeFooter(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(45)) = td.MakeFooter(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(114)) = td.MakeFooter(GetText(1634367), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(121)) = td.FormatPlain(GetText(1634344))

                td.SavePage()

                td.SetMargins(ConstantHashValue(141), ConstantHashValue(309))

                _lbl(ConstantHashValue(117)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619184), GetText(1623727), ConstantHashValue(224), ConstantHashValue(223))
                _lbl(ConstantHashValue(11)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619154), GetText(1622224), ConstantHashValue(225), ConstantHashValue(223))
                _lbl(ConstantHashValue(85)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607560), GetText(1626675), ConstantHashValue(873), ConstantHashValue(223))
                _lbl(ConstantHashValue(57)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607556), GetText(1626678), ConstantHashValue(874), ConstantHashValue(223))
                _lbl(ConstantHashValue(56)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1626665), GetText(1626651), ConstantHashValue(875), ConstantHashValue(223))
                _lbl(ConstantHashValue(58)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1626653), GetText(1626916), ConstantHashValue(3965), ConstantHashValue(223))
                _lbl(ConstantHashValue(59)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1626903), GetText(1626967), ConstantHashValue(849), ConstantHashValue(223))

                td.RestorePage()

                ' The middle value 89 is shared with case 4.
                td.LayoutColumns(ConstantHashValue(136), ConstantHashValue(89), ConstantHashValue(309))

                _lbl(ConstantHashValue(115)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627060), GetText(1619864), ConstantHashValue(1402), ConstantHashValue(223))
                ' This block drops case 0's buttons at slots 54 and 55 and gives slot 51 a
                ' different button. That button pairs GetText(1646921) with GetText(1648269), the
                ' second text of this case's indexed button. Slot 60 is new, with lookup 3968;
                ' case 3 builds that same button at slot 116.
                _lbl(ConstantHashValue(51)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1646921), GetText(1648269), ConstantHashValue(851), ConstantHashValue(223))
                _lbl(ConstantHashValue(60)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1647143), GetText(1647131), ConstantHashValue(3968), ConstantHashValue(223))
                _lbl(ConstantHashValue(233)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1635955), GetText(1649790), ConstantHashValue(859), ConstantHashValue(223))

            ' Keeps the phase order but uses the larger n_lbl and moves many shared texts to other
            ' slots. It adds four grouped range buttons, a spacer and four sized labels to the
            ' first batch, and builds ten titles and ten footers. Its button blocks are filled
            ' mostly with BuildFullButtonBasic, which takes only a kind and two texts.
            Case 2

                ' Declared inside the Case block, so in VB it is scoped to this case alone; case 3
                ' can declare its own keyValue.
                Dim keyValue As String

                tstr = GetText(1614740)
                ' Cases 2 and 3 size _lbl from ConstantHashValue(301), and a footer is later
                ' written to slot ConstantHashValue(301), the index equal to n_lbl.
                n_lbl = ConstantHashValue(301)

                ReDim _lbl(n_lbl + ConstantHashValue(1) - 1)

                ' Cases 2 and 3 share visibility lookup 169; at this stage only the key text and
                ' cell lookup in the next call set them apart.
                td.SetPageVisibility(ConstantHashValue(169), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                _lbl(ConstantHashValue(1)) = td.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3969), td.GetKeyValue(GetText(1644279), ""), ConstantHashValue(353))

                _lbl(ConstantHashValue(164)) = td.BuildFixedLabel(GetText(1621044), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                _lbl(ConstantHashValue(166)) = td.BuildFixedLabel(GetText(1621019), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                _lbl(ConstantHashValue(23)) = td.FormatPlain(GetText(1621088))
                _lbl(ConstantHashValue(272)) = td.FormatPlain(GetText(1621094))
                _lbl(ConstantHashValue(25)) = td.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetText(1619184), GetText(1619165), ConstantHashValue(174), ConstantHashValue(175))
                _lbl(ConstantHashValue(24)) = td.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetText(1619154), GetText(1619145), ConstantHashValue(43), ConstantHashValue(176))

                _lbl(ConstantHashValue(273)) = td.FormatPlain(GetText(1619139))
                _lbl(ConstantHashValue(297)) = td.FormatRaw(GetText(1619543))

                _lbl(ConstantHashValue(14)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1619647), GetText(1641616), ConstantHashValue(178), ConstantHashValue(1396))
                _lbl(ConstantHashValue(236)) = td.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetText(1619786), GetText(1619883), ConstantHashValue(829), ConstantHashValue(1340), GetText(1619864), ConstantHashValue(0))
                _lbl(ConstantHashValue(298)) = td.FormatRaw(GetText(1619866))
                _lbl(ConstantHashValue(7)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1618726), GetText(1618773), ConstantHashValue(181), ConstantHashValue(1330))

                _lbl(ConstantHashValue(304)) = td.FormatPlain(GetText(1607099))
                _lbl(ConstantHashValue(233)) = td.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' The key value is read into a local just before the typed button, and only that
                ' button uses it. The button also gets lookup 0 as its third argument where cases
                ' 0, 1, 4 and 5 pass lookup 1. Its lookups are 3970 and 1374, closing with 173
                ' instead of 420.
                keyValue = td.GetKeyValue(GetText(1641767), "")
                _lbl(ConstantHashValue(9)) = td.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1641876), ConstantHashValue(0), ConstantHashValue(3970), ConstantHashValue(1374), keyValue, ConstantHashValue(173))

                ' Four range buttons are each followed by a BuildFullButtonSize call, and each
                ' pair is followed by EndGroup. Each full-size button's second text is the first
                ' text of its range button, here GetText(1644140). All four end with
                ' ConstantHashValue(173), the typed button's closing lookup.
                _lbl(ConstantHashValue(12)) = td.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetText(1644140), GetText(1644099), ConstantHashValue(803), ConstantHashValue(1109))
                _lbl(ConstantHashValue(306)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1644210), GetText(1644140), ConstantHashValue(173))
                td.EndGroup()
                ' This pair uses range kind 356 and last lookup 2513. The next two pairs share
                ' kind 252, second text GetText(1641558) and lookup 253, and differ in their texts
                ' and in last lookups 2514 and 2515.
                _lbl(ConstantHashValue(17)) = td.BuildRangeButton(CType(ConstantHashValue(356), Enums._RangeType), GetText(1653493), GetText(1644183), ConstantHashValue(192), ConstantHashValue(2513))

                _lbl(ConstantHashValue(1885)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1653382), GetText(1653493), ConstantHashValue(173))
                td.EndGroup()
                _lbl(ConstantHashValue(329)) = td.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetText(1653447), GetText(1641558), ConstantHashValue(253), ConstantHashValue(2514))
                _lbl(ConstantHashValue(1529)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1641551), GetText(1653447), ConstantHashValue(173))

                td.EndGroup()
                _lbl(ConstantHashValue(82)) = td.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetText(1640829), GetText(1641558), ConstantHashValue(253), ConstantHashValue(2515))
                _lbl(ConstantHashValue(956)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1640982), GetText(1640829), ConstantHashValue(173))
                td.EndGroup()

                ' Slot ConstantHashValue(2) uses range kind 92, the kind of the first grouped
                ' button, with last lookup 2095.
                _lbl(ConstantHashValue(2)) = td.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetText(1664065), GetText(1607044), ConstantHashValue(194), ConstantHashValue(2095))
                ' BuildSpacer gets ConstantHashValue(15), the lookup that leads every MakeTitle
                ' and MakeFooter tail. In cases 0, 1, 4 and 5 slot 147 holds a title instead.
                _lbl(ConstantHashValue(147)) = td.BuildSpacer(ConstantHashValue(15))
                ' The four sized labels go to slots looked up as ConstantHashValue(728) through
                ' ConstantHashValue(731); being separate lookups, they need not be adjacent
                ' indices. These lookups appear only in cases 2 and 3.
                _lbl(ConstantHashValue(728)) = td.BuildLabelSizedBasic(GetText(1670788))
                _lbl(ConstantHashValue(729)) = td.BuildLabelSizedBasic(GetText(1671082))

                _lbl(ConstantHashValue(730)) = td.BuildLabelSizedBasic(GetText(1646386))
                _lbl(ConstantHashValue(731)) = td.BuildLabelSizedBasic(GetText(1643604))
                ' Slot ConstantHashValue(274) holds a raw text found only in cases 2 and 3, just
                ' before the slot-8 button that ends the first batch.
                _lbl(ConstantHashValue(274)) = td.FormatRaw(GetText(1644073))
                _lbl(ConstantHashValue(8)) = td.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetText(1607523), GetText(1619145), ConstantHashValue(187), ConstantHashValue(3788))

                ' The first tab uses 149 in place of 141; the SetMargins call after the second tab
                ' repeats (149, 206).
                td.BeginTab(ConstantHashValue(149), ConstantHashValue(206))
                _lbl(ConstantHashValue(294)) = td.FormatPlain(GetText(1607495))
                _lbl(ConstantHashValue(3)) = td.BuildLabelTextBasic(GetText(1607588), ConstantHashValue(1), ConstantHashValue(207))
                _lbl(ConstantHashValue(30)) = td.BuildLabelForIndex(ConstantHashValue(16))

                td.BeginGroup()
                _lbl(ConstantHashValue(16)) = td.BuildOption()
                td.EndGroup()
                _lbl(ConstantHashValue(208)) = td.BuildLabelA()

                ' BuildLabelC goes to slot ConstantHashValue(98), which cases 0, 1, 4 and 5 use
                ' for a title, and FormatDefault to slot 42 rather than the n_lbl slot.
                _lbl(ConstantHashValue(98)) = td.BuildLabelC()
                _lbl(ConstantHashValue(42)) = td.FormatDefault()
                _lbl(ConstantHashValue(27)) = td.BuildLabelB()
                _lbl(ConstantHashValue(307)) = td.TextHeadingC()

                ' Ten titles share the usual tail, and the first two texts match every other case.
                ' The footer block below repeats all ten texts in the same order.
                _lbl(ConstantHashValue(65)) = td.MakeTitle(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(149)) = td.MakeTitle(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(120)) = td.MakeTitle(GetText(1647493), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(112)) = td.MakeTitle(GetText(1653394), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(109)) = td.MakeTitle(GetText(1647346), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(108)) = td.MakeTitle(GetText(1647343), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The titles at slots 43 and 10 use GetText(1647319) and GetText(1647475). Case 3
                ' swaps in GetText(1626665) and GetText(1627060) here and in the matching footers.
                _lbl(ConstantHashValue(43)) = td.MakeTitle(GetText(1647319), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(10)) = td.MakeTitle(GetText(1647475), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(113)) = td.MakeTitle(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(76)) = td.MakeTitle(GetText(1645958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(295)) = td.FormatPlain(GetText(1636051))
                ' BuildFullButtonHeight takes as its second text the text that case 0 gives its
                ' spaced button, with GetText(1646077) first. It closes with the same lookups 187,
                ' 0 and 141.
                _lbl(ConstantHashValue(48)) = td.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetText(1646077), GetText(1636046), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))

                ' Panel lookup 3971 is used only by this case.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3971), _lbl, td, ConstantHashValue(85))

                td.BeginTab(ConstantHashValue(218), ConstantHashValue(85))
                ' No SavePage follows this heading, so the SavePage after the footers is the only
                ' one before RestorePage in this case.
                _lbl(ConstantHashValue(64)) = td.TextHeadingE()

                td.SetMargins(ConstantHashValue(149), ConstantHashValue(206))

                ' Footer slots 41, 420, 767, 499, 816, 1000, 338, 631, 301 and 817 receive the ten
                ' title texts in title order. Slot 301 is the n_lbl index, which the ReDim covers
                ' only if its increment is at least 1.
                _lbl(ConstantHashValue(41)) = td.MakeFooter(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(420)) = td.MakeFooter(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(767)) = td.MakeFooter(GetText(1647493), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(499)) = td.MakeFooter(GetText(1653394), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(816)) = td.MakeFooter(GetText(1647346), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(1000)) = td.MakeFooter(GetText(1647343), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(338)) = td.MakeFooter(GetText(1647319), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(631)) = td.MakeFooter(GetText(1647475), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(301)) = td.MakeFooter(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(817)) = td.MakeFooter(GetText(1645958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(121)) = td.FormatPlain(GetText(1634344))

                td.SavePage()

                ' The first SetMargins value here, ConstantHashValue(338), is used by no other
                ' case; the others pass 141 or 146.
                td.SetMargins(ConstantHashValue(338), ConstantHashValue(309))

                ' BuildFullButtonBasic takes a kind and two texts with no per-button lookups. Its
                ' second text is a title text here and on the next line, and at slot 59 it is
                ' GetText(1635868), a title text in cases 0, 1, 4 and 5. BuildButtonBasic takes
                ' the title text first instead.
                _lbl(ConstantHashValue(55)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1644500), GetText(1619184))
                _lbl(ConstantHashValue(115)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1665916), GetText(1619154))
                _lbl(ConstantHashValue(58)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1665948), GetText(1665943))

                ' Two BuildButtonBasic calls sit among the full buttons. Slot 116 repeats case 0's
                ' slot-54 button and slot 11 repeats case 0's slot-55 button, each with closing
                ' lookup 223.
                _lbl(ConstantHashValue(116)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627045), GetText(1619883), ConstantHashValue(850), ConstantHashValue(223))
                _lbl(ConstantHashValue(11)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627127), GetText(1649727), ConstantHashValue(1401), ConstantHashValue(223))
                _lbl(ConstantHashValue(59)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1647269), GetText(1635868))

                td.RestorePage()

                ' Case 2 alone passes ConstantHashValue(71) as the first LayoutColumns value; the
                ' middle value 32 is shared with case 3.
                td.LayoutColumns(ConstantHashValue(71), ConstantHashValue(32), ConstantHashValue(309))

                ' Six full buttons fill the second block. Their second texts, from
                ' GetText(1642075) through GetText(1645958), are the first texts of case 3's
                ' second-block buttons, in the same order and slots.
                _lbl(ConstantHashValue(57)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1642095), GetText(1642075))
                _lbl(ConstantHashValue(54)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1642130), GetText(1642276))
                _lbl(ConstantHashValue(51)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1642428), GetText(1640763))
                _lbl(ConstantHashValue(60)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1669160), GetText(1669305))
                _lbl(ConstantHashValue(56)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1669310), GetText(1669314))
                _lbl(ConstantHashValue(62)) = td.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1669408), GetText(1645958))

            ' Mirrors case 2 through the footers, with its own key text and cell lookup and the
            ' slot-14, slot-7 and slot-80 buttons of case 1. Two title and footer texts change and
            ' its panel lookup is 3973. Both button blocks use BuildButtonBasic with per-button
            ' lookups.
            Case 3

                Dim keyValue As String

                tstr = GetText(1614740)
                n_lbl = ConstantHashValue(301)

                ReDim _lbl(n_lbl + ConstantHashValue(1) - 1)

                td.SetPageVisibility(ConstantHashValue(169), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Key text GetText(1656761) and cell lookup 3972 are used only here.
                _lbl(ConstantHashValue(1)) = td.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3972), td.GetKeyValue(GetText(1656761), ""), ConstantHashValue(353))

                _lbl(ConstantHashValue(164)) = td.BuildFixedLabel(GetText(1621044), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                _lbl(ConstantHashValue(166)) = td.BuildFixedLabel(GetText(1621019), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                _lbl(ConstantHashValue(23)) = td.FormatPlain(GetText(1621088))
                _lbl(ConstantHashValue(272)) = td.FormatPlain(GetText(1621094))
                _lbl(ConstantHashValue(25)) = td.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetText(1619184), GetText(1619165), ConstantHashValue(174), ConstantHashValue(175))
                _lbl(ConstantHashValue(24)) = td.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetText(1619154), GetText(1619145), ConstantHashValue(43), ConstantHashValue(176))

                _lbl(ConstantHashValue(273)) = td.FormatPlain(GetText(1619139))
                _lbl(ConstantHashValue(297)) = td.FormatRaw(GetText(1619543))

                _lbl(ConstantHashValue(14)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1648168), GetText(1619807), ConstantHashValue(178), ConstantHashValue(1256))
                _lbl(ConstantHashValue(298)) = td.FormatRaw(GetText(1619866))
                _lbl(ConstantHashValue(7)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1648134), GetText(1618773), ConstantHashValue(181), ConstantHashValue(1377))
                ' The indexed button goes to slot 80, as in case 1, so no call in this case writes
                ' slot ConstantHashValue(236).
                _lbl(ConstantHashValue(80)) = td.BuildRangeButtonIndexed(CType(ConstantHashValue(743), Enums._RangeType), GetText(1648312), GetText(1648269), ConstantHashValue(831), ConstantHashValue(1380), GetText(1649714), ConstantHashValue(0))

                _lbl(ConstantHashValue(304)) = td.FormatPlain(GetText(1607099))
                _lbl(ConstantHashValue(233)) = td.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' As in case 2, keyValue is read just before the typed button and used only there.
                keyValue = td.GetKeyValue(GetText(1641767), "")
                _lbl(ConstantHashValue(9)) = td.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1641876), ConstantHashValue(0), ConstantHashValue(3970), ConstantHashValue(1374), keyValue, ConstantHashValue(173))

                ' The grouped pairs, spacer, sized labels and slot-8 button from here on repeat
                ' case 2 exactly, including the EndGroup after each pair.
                _lbl(ConstantHashValue(12)) = td.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetText(1644140), GetText(1644099), ConstantHashValue(803), ConstantHashValue(1109))
                _lbl(ConstantHashValue(306)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1644210), GetText(1644140), ConstantHashValue(173))
                td.EndGroup()
                _lbl(ConstantHashValue(17)) = td.BuildRangeButton(CType(ConstantHashValue(356), Enums._RangeType), GetText(1653493), GetText(1644183), ConstantHashValue(192), ConstantHashValue(2513))

                _lbl(ConstantHashValue(1885)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1653382), GetText(1653493), ConstantHashValue(173))
                td.EndGroup()
                _lbl(ConstantHashValue(329)) = td.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetText(1653447), GetText(1641558), ConstantHashValue(253), ConstantHashValue(2514))
                _lbl(ConstantHashValue(1529)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1641551), GetText(1653447), ConstantHashValue(173))

                td.EndGroup()
                _lbl(ConstantHashValue(82)) = td.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), GetText(1640829), GetText(1641558), ConstantHashValue(253), ConstantHashValue(2515))
                _lbl(ConstantHashValue(956)) = td.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1640982), GetText(1640829), ConstantHashValue(173))
                td.EndGroup()

                _lbl(ConstantHashValue(2)) = td.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetText(1664065), GetText(1607044), ConstantHashValue(194), ConstantHashValue(2095))
                _lbl(ConstantHashValue(147)) = td.BuildSpacer(ConstantHashValue(15))
                _lbl(ConstantHashValue(728)) = td.BuildLabelSizedBasic(GetText(1670788))
                _lbl(ConstantHashValue(729)) = td.BuildLabelSizedBasic(GetText(1671082))

                _lbl(ConstantHashValue(730)) = td.BuildLabelSizedBasic(GetText(1646386))
                _lbl(ConstantHashValue(731)) = td.BuildLabelSizedBasic(GetText(1643604))
                _lbl(ConstantHashValue(274)) = td.FormatRaw(GetText(1644073))
                _lbl(ConstantHashValue(8)) = td.BuildRangeButton(CType(ConstantHashValue(114), Enums._RangeType), GetText(1607523), GetText(1619145), ConstantHashValue(187), ConstantHashValue(3788))

                td.BeginTab(ConstantHashValue(149), ConstantHashValue(206))
                _lbl(ConstantHashValue(294)) = td.FormatPlain(GetText(1607495))
                _lbl(ConstantHashValue(3)) = td.BuildLabelTextBasic(GetText(1607588), ConstantHashValue(1), ConstantHashValue(207))
                _lbl(ConstantHashValue(30)) = td.BuildLabelForIndex(ConstantHashValue(16))

                td.BeginGroup()
                _lbl(ConstantHashValue(16)) = td.BuildOption()
                td.EndGroup()
                _lbl(ConstantHashValue(208)) = td.BuildLabelA()

                _lbl(ConstantHashValue(98)) = td.BuildLabelC()
                _lbl(ConstantHashValue(42)) = td.FormatDefault()
                _lbl(ConstantHashValue(27)) = td.BuildLabelB()
                _lbl(ConstantHashValue(307)) = td.TextHeadingC()

                _lbl(ConstantHashValue(65)) = td.MakeTitle(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(149)) = td.MakeTitle(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(120)) = td.MakeTitle(GetText(1647493), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(112)) = td.MakeTitle(GetText(1653394), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(109)) = td.MakeTitle(GetText(1647346), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(108)) = td.MakeTitle(GetText(1647343), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' These two titles, and the footers at slots 338 and 631, use GetText(1626665) and
                ' GetText(1627060). Cases 0 and 1 use those texts for the buttons at slots 56 and
                ' 115.
                _lbl(ConstantHashValue(43)) = td.MakeTitle(GetText(1626665), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(10)) = td.MakeTitle(GetText(1627060), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(113)) = td.MakeTitle(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(76)) = td.MakeTitle(GetText(1645958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(295)) = td.FormatPlain(GetText(1636051))
                _lbl(ConstantHashValue(48)) = td.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetText(1646077), GetText(1636046), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))

                ' Panel lookup 3973 belongs to this case alone.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3973), _lbl, td, ConstantHashValue(85))

                td.BeginTab(ConstantHashValue(218), ConstantHashValue(85))
                ' As in case 2, no SavePage follows the heading.
                _lbl(ConstantHashValue(64)) = td.TextHeadingE()

                td.SetMargins(ConstantHashValue(149), ConstantHashValue(206))

                _lbl(ConstantHashValue(41)) = td.MakeFooter(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(420)) = td.MakeFooter(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(767)) = td.MakeFooter(GetText(1647493), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(499)) = td.MakeFooter(GetText(1653394), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(816)) = td.MakeFooter(GetText(1647346), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(1000)) = td.MakeFooter(GetText(1647343), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(338)) = td.MakeFooter(GetText(1626665), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(631)) = td.MakeFooter(GetText(1627060), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

                _lbl(ConstantHashValue(301)) = td.MakeFooter(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(817)) = td.MakeFooter(GetText(1645958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(121)) = td.FormatPlain(GetText(1634344))

                td.SavePage()

                ' Case 3 is the only case passing ConstantHashValue(146) as the first SetMargins
                ' value.
                td.SetMargins(ConstantHashValue(146), ConstantHashValue(309))

                ' Five buttons fill the first block. Cases 0, 1, 4 and 5's two standard first
                ' buttons land at slots 55 and 115. Their slot-115 button is at slot 58, and case
                ' 1's two new buttons are at slots 59 and 116.
                _lbl(ConstantHashValue(55)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619184), GetText(1623727), ConstantHashValue(224), ConstantHashValue(223))
                _lbl(ConstantHashValue(115)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619154), GetText(1622224), ConstantHashValue(225), ConstantHashValue(223))
                _lbl(ConstantHashValue(58)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627060), GetText(1619864), ConstantHashValue(1402), ConstantHashValue(223))

                _lbl(ConstantHashValue(59)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1646921), GetText(1648269), ConstantHashValue(851), ConstantHashValue(223))
                _lbl(ConstantHashValue(116)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1647143), GetText(1647131), ConstantHashValue(3968), ConstantHashValue(223))

                td.RestorePage()

                ' First value 136 matches cases 0, 1, 4 and 5; middle value 32 matches case 2.
                td.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))

                ' Each first text is the second text of case 2's full button at the same slot, and
                ' each button has its own lookup. The last one repeats the lookup 859 and second
                ' text GetText(1649790) used at slot 233 elsewhere.
                _lbl(ConstantHashValue(57)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1642075), GetText(1661155), ConstantHashValue(578), ConstantHashValue(223))
                _lbl(ConstantHashValue(54)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1642276), GetText(1661895), ConstantHashValue(1658), ConstantHashValue(223))
                _lbl(ConstantHashValue(51)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1640763), GetText(1660158), ConstantHashValue(1660), ConstantHashValue(223))
                _lbl(ConstantHashValue(60)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1669305), GetText(1680210), ConstantHashValue(1676), ConstantHashValue(223))
                _lbl(ConstantHashValue(56)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1669314), GetText(1686681), ConstantHashValue(580), ConstantHashValue(223))
                _lbl(ConstantHashValue(62)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1645958), GetText(1649790), ConstantHashValue(859), ConstantHashValue(223))

            ' Follows case 0's sequence with new texts in the first batch and range kind 111 at
            ' slot 8. It uses GetText(1671274) for the third title and footer and builds a first
            ' button block of only four buttons. It reuses case 0's panel lookup 3964.
            Case 4

                tstr = GetText(1614740)
                n_lbl = ConstantHashValue(158)

                ReDim _lbl(n_lbl + ConstantHashValue(1) - 1)

                ' Cases 4 and 5 share visibility lookup 1105, and cell lookup 3974 in the next
                ' call.
                td.SetPageVisibility(ConstantHashValue(1105), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Key text GetText(1686796) is read only by this case.
                _lbl(ConstantHashValue(1)) = td.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3974), td.GetKeyValue(GetText(1686796), ""), ConstantHashValue(353))

                _lbl(ConstantHashValue(164)) = td.BuildFixedLabel(GetText(1621044), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                _lbl(ConstantHashValue(166)) = td.BuildFixedLabel(GetText(1621019), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                _lbl(ConstantHashValue(23)) = td.FormatPlain(GetText(1621088))
                _lbl(ConstantHashValue(35)) = td.FormatPlain(GetText(1621094))
                _lbl(ConstantHashValue(25)) = td.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetText(1619184), GetText(1619165), ConstantHashValue(174), ConstantHashValue(175))
                _lbl(ConstantHashValue(24)) = td.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetText(1619154), GetText(1619145), ConstantHashValue(43), ConstantHashValue(176))

                _lbl(ConstantHashValue(36)) = td.FormatPlain(GetText(1687052))
                _lbl(ConstantHashValue(37)) = td.FormatRaw(GetText(1687196))

                ' Cases 4 and 5 share the slot-14, slot-236, slot-39 and slot-7 values, with
                ' lookups 1399, 1400 and 1398.
                _lbl(ConstantHashValue(14)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1687283), GetText(1619807), ConstantHashValue(178), ConstantHashValue(1399))
                _lbl(ConstantHashValue(236)) = td.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetText(1684940), GetText(1619883), ConstantHashValue(829), ConstantHashValue(1400), GetText(1619864), ConstantHashValue(0))
                _lbl(ConstantHashValue(39)) = td.FormatRaw(GetText(1673947))
                _lbl(ConstantHashValue(7)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1674031), GetText(1618773), ConstantHashValue(181), ConstantHashValue(1398))

                _lbl(ConstantHashValue(190)) = td.FormatPlain(GetText(1607099))
                _lbl(ConstantHashValue(191)) = td.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))

                _lbl(ConstantHashValue(17)) = td.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetText(1672560), GetText(1607044), ConstantHashValue(283), ConstantHashValue(1253))
                _lbl(ConstantHashValue(135)) = td.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1672518), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))

                _lbl(ConstantHashValue(2)) = td.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetText(1607159), GetText(1607122), ConstantHashValue(194), ConstantHashValue(1412))
                ' The second text GetText(1644183) is also the second text of case 2's slot-17
                ' range button.
                _lbl(ConstantHashValue(8)) = td.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetText(1672790), GetText(1644183), ConstantHashValue(187), ConstantHashValue(1419))

                td.BeginTab(ConstantHashValue(141), ConstantHashValue(206))
                _lbl(ConstantHashValue(28)) = td.FormatPlain(GetText(1607495))
                _lbl(ConstantHashValue(3)) = td.BuildLabelTextBasic(GetText(1607588), ConstantHashValue(1), ConstantHashValue(207))
                _lbl(ConstantHashValue(30)) = td.BuildLabelForIndex(ConstantHashValue(16))

                td.BeginGroup()
                _lbl(ConstantHashValue(16)) = td.BuildOption()
                td.EndGroup()

                _lbl(ConstantHashValue(208)) = td.BuildLabelA()
                _lbl(ConstantHashValue(209)) = td.BuildLabelC()
                _lbl(ConstantHashValue(158)) = td.FormatDefault()
                _lbl(ConstantHashValue(27)) = td.BuildLabelB()
                _lbl(ConstantHashValue(105)) = td.TextHeadingC()

                _lbl(ConstantHashValue(65)) = td.MakeTitle(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(120)) = td.MakeTitle(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third title and its footer use GetText(1671274), but the third button of the
                ' first block still uses GetText(1607560), the text case 0 gives that title.
                _lbl(ConstantHashValue(147)) = td.MakeTitle(GetText(1671274), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(110)) = td.MakeTitle(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(340)) = td.MakeTitle(GetText(1610203), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(220)) = td.MakeTitle(GetText(1635868), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(213)) = td.MakeTitle(GetText(1635955), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(215)) = td.FormatPlain(GetText(1636051))
                _lbl(ConstantHashValue(48)) = td.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetText(1636046), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))

                ' Same panel lookup as case 0; cases 1, 2, 3 and 5 each have their own.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3964), _lbl, td, ConstantHashValue(85))

                td.BeginTab(ConstantHashValue(218), ConstantHashValue(85))
                _lbl(ConstantHashValue(64)) = td.TextHeadingE()
                td.SavePage()

                td.SetMargins(ConstantHashValue(141), ConstantHashValue(206))

                _lbl(ConstantHashValue(41)) = td.MakeFooter(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(21)) = td.MakeFooter(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(118)) = td.MakeFooter(GetText(1671274), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(108)) = td.MakeFooter(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(45)) = td.MakeFooter(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(114)) = td.MakeFooter(GetText(1634367), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(121)) = td.FormatPlain(GetText(1634344))

                td.SavePage()

                td.SetMargins(ConstantHashValue(141), ConstantHashValue(309))

                ' Only four buttons fill this block. The slot-56, slot-58 and slot-59 buttons of
                ' case 0 are not built here, so those slots stay Nothing after the ReDim.
                _lbl(ConstantHashValue(117)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619184), GetText(1623727), ConstantHashValue(224), ConstantHashValue(223))
                _lbl(ConstantHashValue(11)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619154), GetText(1622224), ConstantHashValue(225), ConstantHashValue(223))
                _lbl(ConstantHashValue(85)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607560), GetText(1626675), ConstantHashValue(873), ConstantHashValue(223))
                _lbl(ConstantHashValue(57)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607556), GetText(1626678), ConstantHashValue(874), ConstantHashValue(223))

                td.RestorePage()

                ' The middle value 89 is shared with case 1.
                td.LayoutColumns(ConstantHashValue(136), ConstantHashValue(89), ConstantHashValue(309))

                ' The second block opens with the slot-233 button that case 0 builds last, then
                ' the buttons at slots 115, 54, 55 and 51 as in case 0.
                _lbl(ConstantHashValue(233)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1635955), GetText(1649790), ConstantHashValue(859), ConstantHashValue(223))
                _lbl(ConstantHashValue(115)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627060), GetText(1619864), ConstantHashValue(1402), ConstantHashValue(223))
                _lbl(ConstantHashValue(54)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627045), GetText(1619883), ConstantHashValue(850), ConstantHashValue(223))
                _lbl(ConstantHashValue(55)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627127), GetText(1649727), ConstantHashValue(1401), ConstantHashValue(223))
                _lbl(ConstantHashValue(51)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1635868), GetText(1649714), ConstantHashValue(880), ConstantHashValue(223))

            ' Extends case 4: it keeps case 4's first-batch texts but adds a range button at slot
            ' 137. It adds a title and a footer for GetText(1697606), a fifth button in the first
            ' block, and a new first button in the second block for that text.
            Case 5

                tstr = GetText(1614740)
                n_lbl = ConstantHashValue(158)

                ReDim _lbl(n_lbl + ConstantHashValue(1) - 1)

                td.SetPageVisibility(ConstantHashValue(1105), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Reads case 0's key GetText(1614820) while keeping case 4's cell lookup 3974. It
                ' is the only case whose last argument is ConstantHashValue(265) rather than
                ' ConstantHashValue(353).
                _lbl(ConstantHashValue(1)) = td.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3974), td.GetKeyValue(GetText(1614820), ""), ConstantHashValue(265))

                _lbl(ConstantHashValue(164)) = td.BuildFixedLabel(GetText(1621044), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                _lbl(ConstantHashValue(166)) = td.BuildFixedLabel(GetText(1621019), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))

                _lbl(ConstantHashValue(23)) = td.FormatPlain(GetText(1621088))
                _lbl(ConstantHashValue(35)) = td.FormatPlain(GetText(1621094))
                _lbl(ConstantHashValue(25)) = td.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetText(1619184), GetText(1619165), ConstantHashValue(174), ConstantHashValue(175))
                _lbl(ConstantHashValue(24)) = td.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetText(1619154), GetText(1619145), ConstantHashValue(43), ConstantHashValue(176))

                _lbl(ConstantHashValue(36)) = td.FormatPlain(GetText(1687052))
                _lbl(ConstantHashValue(37)) = td.FormatRaw(GetText(1687196))

                _lbl(ConstantHashValue(14)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1687283), GetText(1619807), ConstantHashValue(178), ConstantHashValue(1399))
                _lbl(ConstantHashValue(236)) = td.BuildRangeButtonIndexed(CType(ConstantHashValue(386), Enums._RangeType), GetText(1684940), GetText(1619883), ConstantHashValue(829), ConstantHashValue(1400), GetText(1619864), ConstantHashValue(0))
                _lbl(ConstantHashValue(39)) = td.FormatRaw(GetText(1673947))
                _lbl(ConstantHashValue(7)) = td.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetText(1674031), GetText(1618773), ConstantHashValue(181), ConstantHashValue(1398))

                _lbl(ConstantHashValue(190)) = td.FormatPlain(GetText(1607099))
                _lbl(ConstantHashValue(191)) = td.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))

                ' The last lookup is 1267 here versus 1253 in case 4; the typed button after it is
                ' unchanged.
                _lbl(ConstantHashValue(17)) = td.BuildRangeButton(CType(ConstantHashValue(12), Enums._RangeType), GetText(1672560), GetText(1607044), ConstantHashValue(283), ConstantHashValue(1267))
                _lbl(ConstantHashValue(135)) = td.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetText(1672518), ConstantHashValue(1), ConstantHashValue(868), ConstantHashValue(869), "", ConstantHashValue(420))

                _lbl(ConstantHashValue(2)) = td.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetText(1607159), GetText(1607122), ConstantHashValue(194), ConstantHashValue(1412))
                ' Slot ConstantHashValue(137) is written only in this case: a range button of kind
                ' 104 sharing second text GetText(1644183) with the slot-8 button after it.
                _lbl(ConstantHashValue(137)) = td.BuildRangeButton(CType(ConstantHashValue(104), Enums._RangeType), GetText(1676804), GetText(1644183), ConstantHashValue(194), ConstantHashValue(1425))
                _lbl(ConstantHashValue(8)) = td.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetText(1672790), GetText(1644183), ConstantHashValue(187), ConstantHashValue(1419))

                td.BeginTab(ConstantHashValue(141), ConstantHashValue(206))
                _lbl(ConstantHashValue(28)) = td.FormatPlain(GetText(1607495))
                _lbl(ConstantHashValue(3)) = td.BuildLabelTextBasic(GetText(1607588), ConstantHashValue(1), ConstantHashValue(207))
                _lbl(ConstantHashValue(30)) = td.BuildLabelForIndex(ConstantHashValue(16))

                td.BeginGroup()
                _lbl(ConstantHashValue(16)) = td.BuildOption()
                td.EndGroup()

                _lbl(ConstantHashValue(208)) = td.BuildLabelA()
                _lbl(ConstantHashValue(209)) = td.BuildLabelC()
                _lbl(ConstantHashValue(158)) = td.FormatDefault()
                _lbl(ConstantHashValue(27)) = td.BuildLabelB()
                _lbl(ConstantHashValue(105)) = td.TextHeadingC()

                _lbl(ConstantHashValue(65)) = td.MakeTitle(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(120)) = td.MakeTitle(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(147)) = td.MakeTitle(GetText(1671274), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(110)) = td.MakeTitle(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(340)) = td.MakeTitle(GetText(1610203), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(220)) = td.MakeTitle(GetText(1635868), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 213's title uses GetText(1645958) where cases 0, 1 and 4 use
                ' GetText(1635955), and slot 111 adds the GetText(1697606) title found only here.
                _lbl(ConstantHashValue(213)) = td.MakeTitle(GetText(1645958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(111)) = td.MakeTitle(GetText(1697606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(215)) = td.FormatPlain(GetText(1636051))
                _lbl(ConstantHashValue(48)) = td.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetText(1636046), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))

                ' Panel lookup 3975 is used only here.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3975), _lbl, td, ConstantHashValue(85))

                td.BeginTab(ConstantHashValue(218), ConstantHashValue(85))
                _lbl(ConstantHashValue(64)) = td.TextHeadingE()
                td.SavePage()

                td.SetMargins(ConstantHashValue(141), ConstantHashValue(206))

                _lbl(ConstantHashValue(41)) = td.MakeFooter(GetText(1619184), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(21)) = td.MakeFooter(GetText(1619154), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(118)) = td.MakeFooter(GetText(1671274), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(108)) = td.MakeFooter(GetText(1607556), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(45)) = td.MakeFooter(GetText(1636256), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The sixth footer switches to GetText(1645958), and a seventh at slot 119 carries
                ' GetText(1697606), matching the two title changes.
                _lbl(ConstantHashValue(114)) = td.MakeFooter(GetText(1645958), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(119)) = td.MakeFooter(GetText(1697606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                _lbl(ConstantHashValue(121)) = td.FormatPlain(GetText(1634344))

                td.SavePage()

                td.SetMargins(ConstantHashValue(141), ConstantHashValue(309))

                _lbl(ConstantHashValue(117)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619184), GetText(1623727), ConstantHashValue(224), ConstantHashValue(223))
                _lbl(ConstantHashValue(11)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1619154), GetText(1622224), ConstantHashValue(225), ConstantHashValue(223))
                _lbl(ConstantHashValue(85)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607560), GetText(1626675), ConstantHashValue(873), ConstantHashValue(223))
                _lbl(ConstantHashValue(57)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1607556), GetText(1626678), ConstantHashValue(874), ConstantHashValue(223))
                ' This fifth button takes slot 233 with GetText(1645958) and lookup 859, the
                ' lookup case 0 pairs with GetText(1635955).
                _lbl(ConstantHashValue(233)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1645958), GetText(1649790), ConstantHashValue(859), ConstantHashValue(223))

                td.RestorePage()

                ' The middle value 147 is used by no other case.
                td.LayoutColumns(ConstantHashValue(136), ConstantHashValue(147), ConstantHashValue(309))

                ' The second block opens with the GetText(1697606) button and lookup 3976, then
                ' repeats the slot-115, 54, 55 and 51 buttons of cases 0 and 4.
                _lbl(ConstantHashValue(56)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1697606), GetText(1696420), ConstantHashValue(3976), ConstantHashValue(223))
                _lbl(ConstantHashValue(115)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627060), GetText(1619864), ConstantHashValue(1402), ConstantHashValue(223))
                _lbl(ConstantHashValue(54)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627045), GetText(1619883), ConstantHashValue(850), ConstantHashValue(223))
                _lbl(ConstantHashValue(55)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1627127), GetText(1649727), ConstantHashValue(1401), ConstantHashValue(223))
                _lbl(ConstantHashValue(51)) = td.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetText(1635868), GetText(1649714), ConstantHashValue(880), ConstantHashValue(223))

            ' Reached by any offset outside 0 to 5. No output is assigned and no call is made on
            ' td, so tstr, n_lbl and _lbl keep what the caller passed.
            Case Else

                ' Has the same effect as letting the Select end, since nothing follows it in the
                ' procedure.
                Return

        End Select

    End Sub

End Module
