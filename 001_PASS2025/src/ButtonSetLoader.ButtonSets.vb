' Fills a caller-supplied String array with strings produced by a PanelState, choosing which slots
' to fill, and with which arguments, according to setIndex. Every slot index and every numeric
' argument comes from ConstantTable2.ConstantHashValue, and every text argument from
' StringTable.GetText, so the array layout depends entirely on those two tables. One slot is
' written first from FormatPlain and the panel's page is saved; then the Select Case runs. Cases 0
' to 3 fill a first group, restore the saved page, lay out columns and fill a second group; cases
' 4 to 19 come in pairs sharing one body that differ only in whether two extra slots are written.
' Both the array and the panel are passed ByRef, so the caller sees every slot assignment and
' every panel change.
Imports PASS_2025.Enums

Partial Module ButtonSetLoader
    ''' <summary>
    ''' The buttons array must already be allocated and large enough for every index returned by the
    ''' ConstantHashValue lookups used below; otherwise the first out-of-range assignment throws
    ''' IndexOutOfRangeException, and a Nothing array throws NullReferenceException. The method
    ''' never clears the array, so slots that the chosen case does not write keep whatever the
    ''' caller put there. Because panel is ByRef, the caller's variable carries the margin, page and
    ''' column changes afterwards, even if PanelState is a value type.
    ''' </summary>
    Public Sub FillButtonSet(ByVal setIndex As Integer, ByRef buttons() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' This assignment sits before SavePage and outside the Select Case, so it is the one slot
        ' written for every setIndex, including values that match no Case. The lookup argument 121
        ' that picks the slot here is also the argument that cases 18 and 19 compare setIndex
        ' against to decide on their optional pair.
        buttons(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(1612655))
        ' SavePage is called once, before any branch. Only cases 0 to 3 call RestorePage
        ' afterwards in this method; cases 4 to 19, and any setIndex that matches no Case, return
        ' without a RestorePage call here.
        panel.SavePage()
        ' There is no Case Else, so a setIndex below 0 or above 19 runs no branch and leaves the
        ' array as the two calls above left it. Cases 4 to 19 are grouped in pairs (4/5, 6/7 and
        ' so on up to 18/19) that share a body and differ only through the If near each pair's
        ' end.
        Select Case setIndex
            ' Case 0 builds seven slots, restores the page, lays out columns and builds seven
            ' more. Every BuildButtonBasic call here and in every other case passes
            ' ConstantHashValue(7) first and ConstantHashValue(223) last; only the two GetText
            ' arguments and the fourth lookup vary between calls.
            Case 0
                ' SetMargins gets the same two lookups (141 and 309) in every case, so margins
                ' never depend on setIndex. The 309 lookup is also the last argument of
                ' LayoutColumns in cases 0 to 3. Because SetMargins comes after SavePage, the
                ' saved page was captured before these margins were applied.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Slot 85 always takes GetText(1611644) as its first text, but its second text and
                ' fourth lookup change across cases 0 to 3: 1611629 with 3789 here, 1637605 with
                ' 3793 in case 1, 1637690 with 3532 in case 2, and 1638030 with 3533 in case 3.
                ' All of cases 4 to 19 use 1637017 with 3160 instead.
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1611629), ConstantTable2.ConstantHashValue(3789), ConstantTable2.ConstantHashValue(223))
                ' Slots 51 and 56 are built with exactly the same arguments in all twenty cases,
                ' so their content is the same whatever setIndex is, as long as setIndex is in 0
                ' to 19.
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' In cases 0 to 3, slot 58 uses texts 1609735 and 1609850 with lookup 733. The
                ' same text pair reappears in slot 60 for cases 10 to 13, there with lookup 3153.
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609735), StringTable.GetText(1609850), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                ' Slot 60 gets texts 1610040 and 1610728 with lookup 345 only in cases 0 to 3; the
                ' later pairs give slot 60 other text pairs.
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610040), StringTable.GetText(1610728), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(223))
                ' In cases 0 to 3, slot 59 takes texts 1610730 and 1610716 with lookup 850; cases
                ' 14 to 19 move this text pair to slot 58 with lookup 3119.
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 gets texts 1610705 and 1633326 here; cases 14 to 19 move that pair to
                ' slot 116 with lookup 3169. This is the last build before the page is restored in
                ' case 0.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                ' The order is fixed: the first group is built, then RestorePage runs, then
                ' LayoutColumns, then the second group. Moving a build across RestorePage or
                ' LayoutColumns would change the panel state that build sees, and so the string it
                ' returns.
                panel.RestorePage()
                ' LayoutColumns is called only in cases 0 to 3, always with lookups 297, 95 and
                ' 309. Cases 4 to 19 build all their slots under the margins alone.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(309))
                ' Slot 116 here takes texts 1633296 and 1633283 with lookup 3524. In cases 14 to
                ' 19 the same texts go to slot 11 with lookup 3120, while slot 116 takes the pair
                ' slot 57 carries here.
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3524), ConstantTable2.ConstantHashValue(223))
                ' Slot 11 takes texts 1631153 and 1631190 with lookup 3526 in cases 0 to 3; cases
                ' 14 to 19 give that pair to slot 117 with lookup 3118.
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3526), ConstantTable2.ConstantHashValue(223))
                ' Only in case 0 is slot 117 built after the restore and column layout; cases 1 to
                ' 3 build it, with the same arguments, before RestorePage.
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                ' In cases 0 to 3, slots 54 and 55 are written unconditionally, with lookups 3790
                ' and 3791. Cases 4 to 19 write these two slots only under their If, and with
                ' different texts and lookups.
                buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637416), StringTable.GetText(1637404), ConstantTable2.ConstantHashValue(3790), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637393), StringTable.GetText(1637399), ConstantTable2.ConstantHashValue(3791), ConstantTable2.ConstantHashValue(223))
                ' Slot 115 takes texts 1637388 and 1637377 with lookup 3792 in all of cases 0 to
                ' 3; each later pair gives slot 115 its own arguments.
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637388), StringTable.GetText(1637377), ConstantTable2.ConstantHashValue(3792), ConstantTable2.ConstantHashValue(223))
                ' Slot 233 takes texts 1637381 and 1637497 with lookup 859 here. In cases 12 to 19
                ' that text pair is built into slot 59 instead, with lookup 3088.
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            ' Case 1 differs from case 0 in three ways. Slot 85 uses second text 1637605 and
            ' lookup 3793. Slot 117 is built before RestorePage, so the first group has eight
            ' slots and the second seven. An extra slot 261 is written between slots 55 and 115.
            Case 1
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Only this call distinguishes case 1 from case 2 before the restore; the
                ' remaining seven first-group calls are identical across cases 1, 2 and 3.
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637605), ConstantTable2.ConstantHashValue(3793), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609735), StringTable.GetText(1609850), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610040), StringTable.GetText(1610728), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                ' Slot 117 keeps the arguments case 0 gives it (texts 1631171 and 1637432, lookup
                ' 1102). Here it is built under the margins alone, before the page is restored and
                ' columns are laid out.
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                ' As in case 0, the restore and column layout separate the two groups, so the
                ' seven builds below see the restored, column-laid-out panel.
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3524), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3526), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637416), StringTable.GetText(1637404), ConstantTable2.ConstantHashValue(3790), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637393), StringTable.GetText(1637399), ConstantTable2.ConstantHashValue(3791), ConstantTable2.ConstantHashValue(223))
                ' Slot 261 first appears here with texts 1637454 and 1637537. Its fourth lookup is
                ' the only thing besides slot 85 that differs among cases 1 to 3: 3558 here, 3560
                ' in case 2 and 3561 in case 3.
                buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637454), StringTable.GetText(1637537), ConstantTable2.ConstantHashValue(3558), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637388), StringTable.GetText(1637377), ConstantTable2.ConstantHashValue(3792), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            ' Case 2 repeats case 1 call for call, except for slot 85 (second text 1637690, lookup
            ' 3532) and the fourth lookup of slot 261 (3560).
            Case 2
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Slot 85 here takes second text 1637690 with lookup 3532; the first text stays
                ' 1611644 as in every case.
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637690), ConstantTable2.ConstantHashValue(3532), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609735), StringTable.GetText(1609850), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610040), StringTable.GetText(1610728), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3524), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3526), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637416), StringTable.GetText(1637404), ConstantTable2.ConstantHashValue(3790), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637393), StringTable.GetText(1637399), ConstantTable2.ConstantHashValue(3791), ConstantTable2.ConstantHashValue(223))
                ' This is the one second-group call that differs from case 1, where the same texts
                ' are paired with lookup 3558.
                buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637454), StringTable.GetText(1637537), ConstantTable2.ConstantHashValue(3560), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637388), StringTable.GetText(1637377), ConstantTable2.ConstantHashValue(3792), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            ' Case 3 repeats case 1 call for call, except that slot 85 uses second text 1638030
            ' with lookup 3533, and slot 261 uses lookup 3561.
            Case 3
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' This is the last of the four slot-85 variants among cases 0 to 3.
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1638030), ConstantTable2.ConstantHashValue(3533), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609735), StringTable.GetText(1609850), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610040), StringTable.GetText(1610728), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3524), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3526), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637416), StringTable.GetText(1637404), ConstantTable2.ConstantHashValue(3790), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637393), StringTable.GetText(1637399), ConstantTable2.ConstantHashValue(3791), ConstantTable2.ConstantHashValue(223))
                ' Slot 261 takes lookup 3561 here, which completes the 3558, 3560, 3561
                ' progression across cases 1 to 3.
                buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637454), StringTable.GetText(1637537), ConstantTable2.ConstantHashValue(3561), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637388), StringTable.GetText(1637377), ConstantTable2.ConstantHashValue(3792), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            ' From here on, no case calls RestorePage or LayoutColumns. Cases 4 and 5 build eight
            ' slots unconditionally (85, 51, 56, 58, 60, 59, 57, 115), plus slots 54 and 55 when
            ' the If below holds. Slots 116, 11, 117, 233 and 261 are not written by this pair and
            ' keep their previous contents.
            Case 4, 5
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' All pairs from 4/5 onward build slot 85 with second text 1637017 and lookup
                ' 3160, so slot 85 varies only among cases 0 to 3.
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Slot 58 takes texts 1637196 and 1637361 with lookup 3528 in every case from 4 to
                ' 13. Cases 14 to 19 switch to another pair.
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637196), StringTable.GetText(1637361), ConstantTable2.ConstantHashValue(3528), ConstantTable2.ConstantHashValue(223))
                ' Slot 60 takes texts 1637363 and 1635385 with lookup 3530 in cases 4 to 9 only;
                ' cases 10 to 13 reuse the case 0 slot-58 texts, and cases 14 to 19 use texts
                ' 1623795 and 1623850.
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637363), StringTable.GetText(1635385), ConstantTable2.ConstantHashValue(3530), ConstantTable2.ConstantHashValue(223))
                ' Slot 59 takes texts 1635413 and 1635640 with lookup 3529 in cases 4 to 9. Cases
                ' 10 and 11 do not write slot 59 at all, and cases 12 to 19 fill it with texts
                ' 1637381 and 1637497 instead.
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635413), StringTable.GetText(1635640), ConstantTable2.ConstantHashValue(3529), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 (texts 1634680 and 1634695, lookup 3527) and slot 115 on the next line
                ' (texts 1634793 and 1634772, lookup 3531) are built the same way in cases 4, 5
                ' and 12 to 15.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634680), StringTable.GetText(1634695), ConstantTable2.ConstantHashValue(3527), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634793), StringTable.GetText(1634772), ConstantTable2.ConstantHashValue(3531), ConstantTable2.ConstantHashValue(223))
                ' The branch is entered only for setIndex 4 or 5, and the extra pair is written
                ' only when setIndex also equals the value ConstantHashValue(15) returns. For
                ' example, if that lookup returned 4, case 4 would write slots 54 and 55 and case
                ' 5 would leave them as they were; if it returned neither 4 nor 5, neither case
                ' would write them.
                If setIndex = ConstantTable2.ConstantHashValue(15) Then
                    ' Every pair from 4/5 to 18/19 writes the same two optional slots with the
                    ' same arguments: slot 54 with texts 1634764 and 1634767 and lookup 3794, and
                    ' slot 55 with texts 1634860 and 1634844 and lookup 3089. Only the lookup
                    ' compared in the If differs between pairs.
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 6 and 7 match 4 and 5 through slot 59. They then build slot 57 and slot 115
            ' with other arguments and add slot 116, making nine unconditional slots before the
            ' optional pair. Cases 16 and 17 reuse these slot-57 and slot-115 arguments.
            Case 6, 7
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637196), StringTable.GetText(1637361), ConstantTable2.ConstantHashValue(3528), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637363), StringTable.GetText(1635385), ConstantTable2.ConstantHashValue(3530), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635413), StringTable.GetText(1635640), ConstantTable2.ConstantHashValue(3529), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 takes texts 1635068 and 1635099 with lookup 3795 only in cases 6, 7, 16
                ' and 17.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635068), StringTable.GetText(1635099), ConstantTable2.ConstantHashValue(3795), ConstantTable2.ConstantHashValue(223))
                ' Slot 115 takes texts 1635246 and 1635222 with lookup 3116 in the same four cases
                ' as slot 57 above.
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635246), StringTable.GetText(1635222), ConstantTable2.ConstantHashValue(3116), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 gets texts 1624634 and 1624629 with lookup 3796 in cases 6 to 9. Cases
                ' 16 to 19 put exactly these arguments into slot 261 instead, since slot 116 there
                ' holds another pair.
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624634), StringTable.GetText(1624629), ConstantTable2.ConstantHashValue(3796), ConstantTable2.ConstantHashValue(223))
                ' The optional pair is written here only when setIndex equals the value
                ' ConstantHashValue(6) returns; otherwise slots 54 and 55 keep their previous
                ' contents.
                If setIndex = ConstantTable2.ConstantHashValue(6) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 8 and 9 are identical to 6 and 7 except for slot 57 (texts 1624828 and
            ' 1624817, lookup 3117) and slot 115 (texts 1624885 and 1624834, lookup 3154). Cases
            ' 18 and 19 reuse this pair of slot variants.
            Case 8, 9
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637196), StringTable.GetText(1637361), ConstantTable2.ConstantHashValue(3528), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637363), StringTable.GetText(1635385), ConstantTable2.ConstantHashValue(3530), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635413), StringTable.GetText(1635640), ConstantTable2.ConstantHashValue(3529), ConstantTable2.ConstantHashValue(223))
                ' This slot-57 variant appears only in cases 8, 9, 18 and 19.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624828), StringTable.GetText(1624817), ConstantTable2.ConstantHashValue(3117), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624885), StringTable.GetText(1624834), ConstantTable2.ConstantHashValue(3154), ConstantTable2.ConstantHashValue(223))
                ' Slot 116 repeats the cases 6 and 7 arguments, so slots 116 and 85 through 59 are
                ' the same for cases 6 to 9.
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624634), StringTable.GetText(1624629), ConstantTable2.ConstantHashValue(3796), ConstantTable2.ConstantHashValue(223))
                ' For this pair the optional slots depend on ConstantHashValue(25); when setIndex
                ' does not equal that value, slots 54 and 55 are left untouched.
                If setIndex = ConstantTable2.ConstantHashValue(25) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 10 and 11 build seven unconditional slots: 85, 51, 56, 58, 60, 57 and 115.
            ' Slot 59 is not written in this pair, so it keeps any earlier content. Slot 60 reuses
            ' the text pair that slot 58 carries in cases 0 to 3, under lookup 3153.
            Case 10, 11
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637196), StringTable.GetText(1637361), ConstantTable2.ConstantHashValue(3528), ConstantTable2.ConstantHashValue(223))
                ' Texts 1609735 and 1609850 with lookup 3153 fill slot 60 in cases 10 to 13. Cases
                ' 0 to 3 give the same texts to slot 58 with lookup 733.
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609735), StringTable.GetText(1609850), ConstantTable2.ConstantHashValue(3153), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 (texts 1623192 and 1623197, lookup 3148) and slot 115 on the next line
                ' (texts 1623351 and 1623330, lookup 3158) are used by no other pair.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1623192), StringTable.GetText(1623197), ConstantTable2.ConstantHashValue(3148), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1623351), StringTable.GetText(1623330), ConstantTable2.ConstantHashValue(3158), ConstantTable2.ConstantHashValue(223))
                ' The optional pair depends on ConstantHashValue(3); as in every pair, a setIndex
                ' that does not equal it leaves slots 54 and 55 unchanged.
                If setIndex = ConstantTable2.ConstantHashValue(3) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 12 and 13 take slots 85 to 60 from cases 10 and 11, and slots 57 and 115 from
            ' cases 4 and 5. They add slot 59, built from the text pair that slot 233 carries in
            ' cases 0 to 3, making eight unconditional slots.
            Case 12, 13
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637196), StringTable.GetText(1637361), ConstantTable2.ConstantHashValue(3528), ConstantTable2.ConstantHashValue(223))
                ' Slot 60 has the same arguments as in cases 10 and 11, lookup 3153 included.
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609735), StringTable.GetText(1609850), ConstantTable2.ConstantHashValue(3153), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634680), StringTable.GetText(1634695), ConstantTable2.ConstantHashValue(3527), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634793), StringTable.GetText(1634772), ConstantTable2.ConstantHashValue(3531), ConstantTable2.ConstantHashValue(223))
                ' Slot 59 gets texts 1637381 and 1637497 with lookup 3088. Every case from 12 to
                ' 19 builds slot 59 this way.
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(3088), ConstantTable2.ConstantHashValue(223))
                ' Here the optional pair is gated by ConstantHashValue(48).
                If setIndex = ConstantTable2.ConstantHashValue(48) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 14 and 15 build twelve unconditional slots, and the first to be built after
            ' 85, 51 and 56 is slot 60, ahead of slot 58. Several slots take text pairs that cases
            ' 0 to 3 use in other slots: 58 takes case 0 slot 59's texts, 116 takes slot 57's, 11
            ' takes slot 116's, 117 takes slot 11's and 233 takes slot 117's, each with a new
            ' fourth lookup.
            Case 14, 15
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Slot 60 uses texts 1623795 and 1623850 with lookup 3101 in all of cases 14 to
                ' 19.
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1623795), StringTable.GetText(1623850), ConstantTable2.ConstantHashValue(3101), ConstantTable2.ConstantHashValue(223))
                ' This is the slot-58 shift: texts 1610730 and 1610716, which fill slot 59 in
                ' cases 0 to 3, here go to slot 58 under lookup 3119.
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(3119), ConstantTable2.ConstantHashValue(223))
                ' Slots 116, 11, 117 and 233 (this line and the next three) take lookups 3169,
                ' 3120, 3118 and 3112. All four are identical in cases 14 to 19.
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(3169), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3120), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3118), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(3112), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 and slot 115 return to the cases 4/5 and 12/13 arguments (lookups 3527
                ' and 3531); cases 16 to 19 replace only these two.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634680), StringTable.GetText(1634695), ConstantTable2.ConstantHashValue(3527), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634793), StringTable.GetText(1634772), ConstantTable2.ConstantHashValue(3531), ConstantTable2.ConstantHashValue(223))
                ' Slot 59 is built last in this pair, with the same arguments as in cases 12 and
                ' 13.
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(3088), ConstantTable2.ConstantHashValue(223))
                ' The optional pair for cases 14 and 15 depends on ConstantHashValue(67).
                If setIndex = ConstantTable2.ConstantHashValue(67) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 16 and 17 share the first nine calls and slot 59 with cases 14 and 15. They
            ' differ in building slots 57 and 115 with the cases 6/7 arguments, and in adding slot
            ' 261, for thirteen unconditional slots.
            Case 16, 17
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1623795), StringTable.GetText(1623850), ConstantTable2.ConstantHashValue(3101), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(3119), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(3169), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3120), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3118), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(3112), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(3088), ConstantTable2.ConstantHashValue(223))
                ' Slot 57 uses lookup 3795 and slot 115 on the next line uses lookup 3116, the
                ' same variants as in cases 6 and 7.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635068), StringTable.GetText(1635099), ConstantTable2.ConstantHashValue(3795), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1635246), StringTable.GetText(1635222), ConstantTable2.ConstantHashValue(3116), ConstantTable2.ConstantHashValue(223))
                ' Slot 261 takes texts 1624634 and 1624629 with lookup 3796, the arguments slot
                ' 116 gets in cases 6 to 9, because slot 116 is already filled above with the
                ' shifted pair.
                buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624634), StringTable.GetText(1624629), ConstantTable2.ConstantHashValue(3796), ConstantTable2.ConstantHashValue(223))
                ' The optional pair for cases 16 and 17 is gated by ConstantHashValue(68).
                If setIndex = ConstantTable2.ConstantHashValue(68) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
            ' Cases 18 and 19 repeat cases 16 and 17 call for call, except that slot 57 (lookup
            ' 3117) and slot 115 (lookup 3154) take the cases 8/9 variants.
            Case 18, 19
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                buttons(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611644), StringTable.GetText(1637017), ConstantTable2.ConstantHashValue(3160), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1611714), StringTable.GetText(1609738), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1609742), StringTable.GetText(1609733), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1623795), StringTable.GetText(1623850), ConstantTable2.ConstantHashValue(3101), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610730), StringTable.GetText(1610716), ConstantTable2.ConstantHashValue(3119), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1610705), StringTable.GetText(1633326), ConstantTable2.ConstantHashValue(3169), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1633296), StringTable.GetText(1633283), ConstantTable2.ConstantHashValue(3120), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631153), StringTable.GetText(1631190), ConstantTable2.ConstantHashValue(3118), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1631171), StringTable.GetText(1637432), ConstantTable2.ConstantHashValue(3112), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1637381), StringTable.GetText(1637497), ConstantTable2.ConstantHashValue(3088), ConstantTable2.ConstantHashValue(223))
                ' This slot 57 call and the slot 115 call after it are the only calls in this pair
                ' that differ from cases 16 and 17.
                buttons(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624828), StringTable.GetText(1624817), ConstantTable2.ConstantHashValue(3117), ConstantTable2.ConstantHashValue(223))
                buttons(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624885), StringTable.GetText(1624834), ConstantTable2.ConstantHashValue(3154), ConstantTable2.ConstantHashValue(223))
                ' Slot 261 is built with the same arguments as in cases 16 and 17.
                buttons(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1624634), StringTable.GetText(1624629), ConstantTable2.ConstantHashValue(3796), ConstantTable2.ConstantHashValue(223))
                ' For the final pair the gate is ConstantHashValue(121), the same lookup that
                ' chose the slot written by FormatPlain at the start of the method. Slots 54 and
                ' 55 are written only on a match and otherwise keep their previous contents.
                If setIndex = ConstantTable2.ConstantHashValue(121) Then
                    buttons(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634764), StringTable.GetText(1634767), ConstantTable2.ConstantHashValue(3794), ConstantTable2.ConstantHashValue(223))
                    buttons(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1634860), StringTable.GetText(1634844), ConstantTable2.ConstantHashValue(3089), ConstantTable2.ConstantHashValue(223))
                End If
        End Select
    End Sub
End Module
