''' <summary>
''' Fills the row table for one panel layout. The module has no fields, so a call keeps nothing for
''' the next one. Every result lives in the ByRef arguments or in whatever the calls on f change.
''' </summary>
Module SheetRowBuilder

    ''' <summary>
    ''' Writes ric, rbN and rbDZ, and makes a fixed sequence of calls on f. riga is ByRef but is
    ''' only read here, and f is never reassigned, only called. Nothing is written unless the
    ''' variant number matches one of the eight cases below.
    ''' </summary>
    Public Sub BuildRows(ByRef riga As Integer, ByRef ric$, ByRef rbN As Integer, ByRef rbDZ$(), ByRef f As PanelLayoutHelper.PanelState)
        ' The variant number is riga minus ConstantHashValue(451). For example, a riga three above
        ' that offset runs Case 3. There is no Case Else, so for any other difference ric, rbN and
        ' rbDZ keep whatever the caller passed in and f receives no calls at all.
        Select Case riga - ConstantTable2.ConstantHashValue(451)
            ' Case 0 runs only when riga equals ConstantHashValue(451) exactly, a difference of
            ' zero. Every case makes the same state calls on f in the same order and with the same
            ' arguments: SetPageVisibility, the first MoveTo, Indent, Unindent, the second MoveTo
            ' after LayoutPanel, SavePage, SetMargins, SavePage, SetMargins, RestorePage and
            ' LayoutColumns. Only SetPageVisibility's first argument differs between cases. The
            ' variants differ in which row builders run between those calls and with which
            ' lookups. A new row therefore belongs in the same stretch between state calls in
            ' every variant that should have it, or it will be built after a different set of
            ' calls on f.
            Case 0
                ' Every variant sets ric from this same lookup. Changing it in one case without
                ' the other seven makes the variants differ here.
                ric = StringTable.GetString(1649300)
                ' rbN is the same in every variant. The FormatDefault row is stored at
                ' ConstantHashValue(158), the same expression assigned here. That write stays in
                ' range only while the bound set below is at least rbN, which is while
                ' ConstantHashValue(1) is at least 1.
                rbN = ConstantTable2.ConstantHashValue(158)
                ' ReDim without Preserve replaces the caller's array with a new one whose upper
                ' bound is rbN + ConstantHashValue(1) - 1. Every slot starts as Nothing, and
                ' nothing from a previous call carries over. A bound of n gives n + 1 slots,
                ' indices 0 to n. Every index written below must be within that bound, or the
                ' write throws IndexOutOfRangeException and the rest of the case does not run. Any
                ' slot this case does not write stays Nothing.
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                ' The first argument is ConstantHashValue(350) in cases 0 to 2 and
                ' ConstantHashValue(507) in cases 3 to 7. The third argument is a Boolean from
                ' comparing a constant with 0, and it is the same in every case.
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' f.ComposeText is evaluated before FormatCellWithValue runs. Cases 0, 3 and 5 use this
                ' same lookup, cases 1, 4 and 6 share another, and cases 2 and 7 each have their
                ' own. The second number is shared by cases 3 and 5 (ConstantHashValue(3738)) and
                ' by cases 4 and 6 (ConstantHashValue(3742)); the other variants each use a
                ' distinct one.
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3715), f.ComposeText(StringTable.GetString(1672611), ""), ConstantTable2.ConstantHashValue(160))
                ' The positioned labels at ConstantHashValue(164) and (166) are the same in all
                ' eight variants, argument for argument. They share the second, fourth and fifth
                ' arguments, ConstantHashValue(165), (0) and (1). They differ in their string
                ' lookup and in the third argument, ConstantHashValue(161) here and
                ' ConstantHashValue(68) on the next row. They come right after the cell row and
                ' before any plain row, so in every case they are built before the first MoveTo
                ' and before any raw row or range button.
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' This second positioned label differs from the one at 164 only in lookup 1673963
                ' and in its third argument. ConstantHashValue(68), ConstantHashValue(161) and
                ' ConstantHashValue(165) are passed nowhere else in the routine, so changing one
                ' of those table entries affects only these two labels and leaves every other row
                ' alone.
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The plain rows at 23 and 35 never change between variants, and they always come
                ' as a pair right after the positioned labels. FormatPlain takes only one string.
                ' When a plain row does differ between variants, as the row at 36 does in case 7,
                ' the lookup number is therefore the only place the difference can show, and the
                ' slot and its position in the call sequence stay fixed.
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                ' The range buttons at 25 and 24 are identical in every case. Their first strings,
                ' lookups 1683907 and 1657789, come back as the first strings of the titles at 65
                ' and 120, the footers at 41 and 21 and the buttons at 117 and 11, again in every
                ' case. Changing either lookup here without also changing the other three rows
                ' that carry it breaks a match that all eight variants keep.
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' CType converts the number from ConstantHashValue(4) to Enums._RangeType without
                ' checking that it is a named member. VB accepts any value of the enum's
                ' underlying type, so a table value outside the enum reaches BuildRangeButton
                ' unchanged and no error is raised here. The second string, lookup 1682439, is
                ' also the second string of the range buttons at 8 and 6 in cases 0 and 1, and of
                ' the button at 8 in case 2.
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' The plain row at 36 is the last row before the raw rows in every case. Case 7 is
                ' the only variant that gives it another lookup, and even there it keeps this
                ' position, directly ahead of the raw row at 37. Slots 23, 35 and 36 therefore
                ' always make up the three plain rows of the upper block.
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                ' These FormatRaw rows are the only raw rows in the routine, and in every case
                ' each one is followed directly by a BuildRangeButton of range type
                ' ConstantHashValue(177). Here the pairs run 37 then 14, 34 then 12, and 39 then
                ' 7. Which raw slot goes with which button slot changes between variants, most of
                ' all in case 2. When editing a variant, keep each raw row next to the button that
                ' follows it in that variant.
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1674527))
                ' The fifth argument of the button at 14 changes with the variant:
                ' ConstantHashValue(3716) here, 3726 in cases 1, 4 and 6, 3733 in case 2, 1237 in
                ' cases 3 and 5, and 3684 in case 7. Its second string, lookup 1652485, and its
                ' fourth argument, ConstantHashValue(178), stay fixed in all eight cases. The
                ' first string is 1652359 in cases 0, 3 and 5, 1706106 in case 2 and 1699605 in
                ' the rest.
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1652359), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3716))
                ' The three indexed range buttons in a variant share the range type, the second
                ' string, ConstantHashValue(829), the trailing string and ConstantHashValue(0).
                ' They differ only in the first string and the fifth argument. The button built at
                ' ConstantHashValue(54) after LayoutColumns takes the same second string as these
                ' three in every variant.
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1650980), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1325), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                ' The fifth argument is the only number that varies inside this block of three.
                ' Here it is ConstantHashValue(1325), 3717 and 3718 for slots 236, 238 and 261.
                ' Each set of three belongs to one group of variants: case 0 alone, cases 1, 4 and
                ' 6 together, case 2 alone, cases 3 and 5 together, and case 7 alone. No two
                ' groups use the same value at any of these three slots.
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1663147), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3717), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                ' Slots 236, 238 and 261 are always written in this order, as one block with no
                ' other call between them. In every case but 2 the block follows the raw row at 37
                ' and its button at 14. In case 2 it follows the raw row at 34 and the button at
                ' 14. Either way the button at 14 is always the row written just before the
                ' indexed block.
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1657692), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3718), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                ' The raw row at 34 uses lookup 1685114 only in this case. Case 1 gives the slot
                ' 1677394, case 2 gives it 1685377, cases 3 and 5 give it 1727369, and cases 4 and
                ' 6 give it 1736603. Case 7 never writes it, so there the slot keeps the Nothing
                ' the ReDim put in it.
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1685114))
                ' The button at 12 takes first string 1685075 in cases 0, 3 and 5 and 1677547 in
                ' cases 1, 2, 4 and 6. Its second string is 1685152 in every case that builds it
                ' except cases 3 and 5, which use 1683706. The fifth argument
                ' ConstantHashValue(3719) appears at this slot only in case 0, though case 2
                ' passes that same value to its button at 7.
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1685075), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3719))
                ' Lookup 1685377 is the raw row at 39 in cases 0 and 1 and moves to slot 34 in
                ' case 2. Case 2 gives slot 39 its own lookup, 1718618, and cases 3 to 7 all give
                ' it 1746277, so the string at this slot falls into three groups across the eight
                ' variants.
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1685377))
                ' The button at 7 ends with ConstantHashValue(1027) only in case 0. Case 1 keeps
                ' both strings but passes 3729, case 2 uses first string 1718663 with 3719, and
                ' cases 3 to 7 switch to lookups 1740550 and 1685152 with 3698. The range type
                ' ConstantHashValue(177), the fourth argument ConstantHashValue(181) and its place
                ' right after the raw row at 39 hold in every case.
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1683530), StringTable.GetString(1683706), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1027))
                ' The plain row at 190 and the tool button at 191 are identical in all cases and
                ' always come as this pair immediately before the range button at 17. Keeping them
                ' together keeps the tool button at the same point in the sequence of calls on f
                ' in every variant, between the last raw-row pair and the rows at 17 and 135.
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                ' BuildToolButtonBasic is the only builder here that takes an Enums._ToolButton,
                ' and that conversion is its only argument. As with the other CType calls, the
                ' number from ConstantHashValue(8) is passed on whether or not it names a member
                ' of the enum. ConstantHashValue(8) is also the slot index of the range button at
                ' 8 further down; the two uses share an expression and nothing else.
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                ' ConstantHashValue(12), converted here to Enums._RangeType, is the same
                ' expression used as the slot index of the range button at 12 and, converted to
                ' Enums._ButtonType, as the type of the spaced button at 48. Each use calls the
                ' table separately, so a change to that one table entry moves the slot and changes
                ' both types together.
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1682342), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(867))
                ' This row uses the same string lookup as the range button at
                ' ConstantHashValue(17) just above. That holds in every variant: 1682342 in cases
                ' 0 to 2 and 1740763 in cases 3 to 7. Change the two together.
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1682342), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                ' The range type ConstantHashValue(19) is used by no other row, and the fourth
                ' argument ConstantHashValue(194) is shared only with the row at 6 in cases 3 and
                ' 4. The strings, lookups 1659502 and 1659461, are the same in every case, so
                ' variants change this row only through its fifth argument.
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1317))
                ' In cases 0 and 1 the rows at 8 and 6 share range type ConstantHashValue(111),
                ' second string 1682439 and fourth argument ConstantHashValue(187), and differ
                ' only in first string and fifth argument. Case 2 keeps this row's strings but
                ' ends it with ConstantHashValue(3736). From case 3 on its second string becomes
                ' 1738955 and its fifth argument ConstantHashValue(1487), while its first string,
                ' 1682482, never changes.
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3708))
                ' The row at 6 is the last row written before the first MoveTo. The variants that
                ' leave it out, cases 2, 5, 6 and 7, go from the row at 8 straight to MoveTo. No
                ' other row is moved to fill its place, so the rest of the sequence of calls on f
                ' is the same with or without it.
                rbDZ(ConstantTable2.ConstantHashValue(6)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1681571), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1461))
                ' The pair passed here is the same pair passed to the first SetMargins call
                ' further down. This call sits between row builds on the same f, and any state it
                ' sets there applies only to the calls after it. Keep each row on the side of this
                ' call where it is now.
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' The rows from here to the heading at 105 are identical in all eight cases: the
                ' plain row at 28, the label text at 3, the label for index at 30, the indented
                ' label at 16, the labels at 208, 209 and 27, the default row at rbN and the
                ' heading at 105. All of them come after the first MoveTo and before the first
                ' title, in the same order everywhere.
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                ' BuildLabelTextBasic gets ConstantHashValue(1) as its second argument. The same
                ' expression is the cell row's slot index, the cell row's first argument, the
                ' increment in the ReDim bound and the source of the SetPageVisibility flag. A
                ' change to that one table entry therefore changes all five uses at once,
                ' including the size of the array.
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' This passes ConstantHashValue(16), the same expression as the slot index the
                ' BuildLabelA row is stored at two calls later. Changing one does not change the other.
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' The row stored at ConstantHashValue(16) is built between Indent and Unindent. Keep all
                ' three lines together and in this order in every variant.
                f.Indent()
                ' BuildLabelA takes no arguments and is called twice, here for slot 16 and after
                ' Unindent for slot 208. With no arguments to tell them apart, any difference
                ' between the two rows has to come from outside the call, such as state in f that
                ' Indent and Unindent touch. The order Indent, BuildLabelA, Unindent, BuildLabelA
                ' is what keeps the two calls on different sides of that state.
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                ' Unindent is called right after the single indented row, so exactly one row in
                ' each variant is built between Indent and Unindent. Moving this call below the
                ' row at 208 would put both BuildLabelA calls inside the indented stretch and
                ' build them under the same conditions.
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                ' BuildLabelC, FormatDefault, BuildLabelB and both headings take no arguments at
                ' all. For these rows the slot index and their place in the call sequence are the
                ' only things this routine decides, and those positions are the same in every
                ' case.
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                ' The index is the same expression that was assigned to rbN, so this is the slot
                ' at rbN.
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                ' The heading at 105 comes right before the titles and is built in every case
                ' before LayoutPanel runs. The other heading, at 64, is built only after
                ' LayoutPanel and the second MoveTo. Neither takes arguments, so what separates
                ' them is the point in the sequence of calls on f at which each is built.
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                ' The nine title rows share every numeric argument and differ only in their
                ' string. Each footer further down repeats a title string in the same order: 65
                ' with 41, 120 with 21, 147 with 118, 110 with 108, 47 with 524, 340 with 212, 220
                ' with 45, and 213 with 114. The title at ConstantHashValue(98) has no footer. A
                ' variant that changes a title string changes the matching footer string too, so
                ' keep the pairs in step.
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The first five titles, at 65, 120, 147, 110 and 98, take the same lookups in
                ' every variant. Only the last four, at 47, 340, 220 and 213, ever change, and
                ' case 7 leaves out the title at 47. When a variant changes one of those four, its
                ' footer changes with it, and in some cases a button in one of the button groups
                ' does too.
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles and footers pass ConstantHashValue(15) and (210) in second and third
                ' place and ConstantHashValue(0) in each of the last three places, in every case.
                ' ConstantHashValue(0) is the same expression passed as the fourth argument of the
                ' positioned labels, the last argument of the indexed range buttons and the sixth
                ' argument of the spaced button, so one table entry feeds all of them.
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 47's footer is at 524, and the button at 525 is tied to it in some
                ' variants. In cases 1, 2, 4 and 6 the button at 525 uses this title's lookup
                ' 1689776 as its first string. In cases 0, 3 and 5 it uses 1673860, the lookup of
                ' the title at 340, and case 7 builds neither this title nor that button.
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1659366), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Lookup 1673860 is this title's string in cases 0, 2, 3 and 5. In those same
                ' cases a button repeats it: the button at 525 in cases 0, 3 and 5, and the button
                ' at 51 in case 2. Cases 1, 4, 6 and 7 change this title and the footer at 212 to
                ' 1691531, and no button in those cases uses that lookup.
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Lookup 1672850 is shared by this title, the footer at 45 and the first string of
                ' the button at 51 in every case except 2. Case 2 moves the title and footer to
                ' 1731623 and builds its button at 51 from other lookups, so only there do these
                ' three rows stop agreeing.
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The string of this title runs through five lookups across the variants: 1671993
                ' in cases 0 and 1, 1732324 in case 2, 1738448 in cases 3 and 4, 1767539 in cases
                ' 5 and 6, and 1683895 in case 7. This slot alone therefore splits the eight
                ' variants into five groups, and the footer at 114 splits them the same way.
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1671993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The plain row at 215 and the spaced button at 48 are the last two rows built
                ' before LayoutPanel, and both are identical in all eight cases. Every title the
                ' case builds has been written by this point, so the whole title block is in rbDZ
                ' when LayoutPanel receives the array.
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                ' BuildSpacedButtonSimple passes a literal "" third and ConstantHashValue(141)
                ' last. ConstantHashValue(141) is also the first argument of the first MoveTo and
                ' of both SetMargins calls, and ConstantHashValue(187), passed fifth, is the
                ' fourth argument of the range button at 8 in every case. These are shared
                ' expressions, each evaluated by its own call to the table.
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives rbDZ part-way through the case. The slots this routine
                ' writes further down (the heading at ConstantHashValue(64), the footers and every
                ' button) have not been written by this routine yet, so they still hold Nothing
                ' from the ReDim unless LayoutPanel writes them itself. The first argument is the
                ' only one that changes per variant: ConstantHashValue(3720) here, then 3730,
                ' 3737, 3741, 3744, 3745, 3746 and 960 in cases 1 to 7.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3720), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                ' This runs after LayoutPanel and before the heading at ConstantHashValue(64).
                ' Every variant makes this second MoveTo call at the same point.
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                ' The heading is written after LayoutPanel has already run, so LayoutPanel does
                ' not get it from this routine.
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                ' The footers are built between this SavePage and the next one, under margins
                ' equal to the pair passed to MoveTo above.
                f.SavePage()
                ' Both SetMargins calls come straight after a SavePage, and both pass
                ' ConstantHashValue(141) first. Only the second argument tells them apart:
                ' ConstantHashValue(206) here for the footers and ConstantHashValue(309) later for
                ' the first button group. A row inserted between SavePage and SetMargins would be
                ' built after the save but before these margins are set.
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' Footers pass ConstantHashValue(219) where the titles pass
                ' ConstantHashValue(211). Every other numeric argument matches the titles.
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' MakeFooter takes the same argument shape as MakeTitle: one string lookup
                ' followed by six table values. The only per-row difference inside the footer
                ' block is therefore the string. Every footer slot is written in every case except
                ' the footer at 524 in case 7.
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer at 118 repeats lookup 1657765 in every case. In cases 3 to 7 the
                ' button at 85 stops using that lookup, but the title at 147 and this footer keep
                ' it, so the pair stays intact even where the button changes.
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1659366), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1671993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The plain row at 121 is built after the last footer and before the second
                ' SavePage, so it is built after the footer margins are set. It is the same in
                ' every case and is the only row in this stretch that is not a footer.
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                ' The first button group is built after the second SavePage, with
                ' ConstantHashValue(309) as the second margin. The same expression is the last
                ' argument of LayoutColumns further down.
                f.SavePage()
                ' Between this call and RestorePage only BuildButtonBasic rows are built. There
                ' are seven of them in cases 0, 1, 3 and 4, where a button at 1146 or 1009 is
                ' included, and six in cases 2, 5, 6 and 7. The first two, at 117 and 11, are
                ' identical in every case.
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Every BuildButtonBasic row takes button type ConstantHashValue(7) and last
                ' argument ConstantHashValue(223); only the two strings and the third number vary.
                ' In every variant the first string of the buttons at 117, 11, 57 and 56 repeats
                ' the titles at 65, 120, 110 and 98. The button at 85 repeats the title at 147
                ' only in cases 0 to 2.
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' The buttons at 117, 11, 57 and 56 never change between variants, fourth
                ' arguments included. Where this group does change, it is at 85, at 233 in case 2,
                ' and at the optional button at 1146 or 1009, so edits to a single variant's first
                ' group touch at most those slots.
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' ConstantHashValue(7), converted to Enums._ButtonType in every BuildButtonBasic
                ' call, is the same expression as the slot index of the range button at 7. Like
                ' the other CType conversions here, it is not checked against the enum's named
                ' members before the call.
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657765), StringTable.GetString(1683703), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(1146) is written in cases 0 and 1. Cases 3 and 4 write
                ' ConstantHashValue(1009) instead, and cases 2, 5, 6 and 7 write neither.
                rbDZ(ConstantTable2.ConstantHashValue(1146)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683876), StringTable.GetString(1683869), ConstantTable2.ConstantHashValue(3710), ConstantTable2.ConstantHashValue(223))
                ' The button at 56 is the last row built before RestorePage in every case. The
                ' first button group therefore always ends with it, whether or not a button at
                ' 1146 or 1009 comes before it.
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                ' The buttons from here on are built after RestorePage and LayoutColumns. The
                ' group above is built after the second SetMargins instead. A row moved from one
                ' group to the other is built after a different set of calls on f.
                f.RestorePage()
                ' LayoutColumns is called once per case, right after RestorePage and before the
                ' second button group. Its three arguments are table values only,
                ' ConstantHashValue(136), (146) and (309), and they are the same in every case, so
                ' every variant builds its second group after an identical LayoutColumns call.
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                ' Case 0 writes slots 54, 55, 115, 58, 525 and 51 in this group. Cases 3 and 5
                ' write the same six rows with the same arguments.
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681807), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(3721), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1674592), StringTable.GetString(1674587), ConstantTable2.ConstantHashValue(3722), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1674580), StringTable.GetString(1674569), ConstantTable2.ConstantHashValue(3723), ConstantTable2.ConstantHashValue(223))
                ' The button at 58 is followed by the buttons at 525 and 51 in cases 0, 3 and 5,
                ' only by the button at 51 in cases 1, 4, 6 and 7, and by nothing in case 2, where
                ' it is the last row of the whole case.
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673905), StringTable.GetString(1673875), ConstantTable2.ConstantHashValue(3724), ConstantTable2.ConstantHashValue(223))
                ' In cases 0, 3 and 5 slot ConstantHashValue(525) gets this button. Case 2 puts
                ' the same arguments at ConstantHashValue(51), and cases 1, 4 and 6 give slot 525
                ' a different button.
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673860), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(3692), ConstantTable2.ConstantHashValue(223))
                ' The button at 51 is the final statement of every case except 2. Its arguments,
                ' lookups 1672850 and 1672038 with ConstantHashValue(880), are the same in all
                ' seven cases that end with it. Case 2 writes slot 51 from different lookups and
                ' earlier in the group.
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
            ' Variant 1 builds the same rows as case 0, with these differences. It uses its own
            ' cell lookup and value. The rows at 34/12 and 37/14 get different strings and
            ' numbers, and they are written in the order 34, 12, 37, 14. The indexed range buttons
            ' use type ConstantHashValue(1528) with their own strings. The titles and footers at
            ' 47/524 and 340/212 get new strings. The group after LayoutColumns differs as well.
            Case 1
                ' Case 1 runs when riga is one above ConstantHashValue(451). Its first three
                ' statements, ric, rbN and the ReDim, are the same as in every case. The string in
                ' ric, the value in rbN and the size of the new array therefore never depend on
                ' which variant runs.
                ric = StringTable.GetString(1649300)
                ' rbN must be assigned before the ReDim below, because the ReDim bound reads rbN.
                ' Swapping the two statements would size the array from whatever rbN the caller
                ' passed in, and the FormatDefault row at ConstantHashValue(158) could then fall
                ' outside it and throw.
                rbN = ConstantTable2.ConstantHashValue(158)
                ' For example, if ConstantHashValue(158) returned 300 and ConstantHashValue(1)
                ' returned 1, the bound would be 300 + 1 - 1 = 300, giving indices 0 to 300, and
                ' the FormatDefault row at index 300 would be the last slot. Because rbDZ is
                ' ByRef, when the caller passes a plain variable the ReDim rebinds that variable
                ' itself. Any other reference the caller kept to the old array still sees the old
                ' contents.
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The cell row pairs a ComposeText lookup with a table value: 1672611 with
                ' ConstantHashValue(3715) in case 0 and (3738) in cases 3 and 5; 1677491 with
                ' (3725) here and (3742) in cases 4 and 6; 1718446 with (3732) in case 2; and
                ' 1759636 with (3697) in case 7. The other two arguments are fixed, and
                ' ConstantHashValue(160) is also SetPageVisibility's second argument.
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3725), f.ComposeText(StringTable.GetString(1677491), ""), ConstantTable2.ConstantHashValue(160))
                ' From the positioned labels down to the plain row at 36, case 1 copies case 0
                ' argument for argument. Its first departure from case 0's rows is the raw row at
                ' 34 below, which also comes earlier in the sequence than in case 0, ahead of the
                ' raw row at 37.
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                ' Slots 34 and 37 hold different rows from case 0 here. Each is still followed by
                ' its range button at 12 and 14.
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1677394))
                ' This button at 12, lookups 1677547 and 1685152 ending with
                ' ConstantHashValue(1312), is repeated exactly in case 2. Case 2 builds it after
                ' the raw row at 37 instead of after the raw row at 34, so the same row follows a
                ' different raw slot there.
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1677547), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1312))
                ' Lookup 1699523 for the raw row at 37 is used in cases 1, 4 and 6 only. Case 0
                ' uses 1674527, case 2 uses 1677394, cases 3 and 5 use 1736603, and case 7 uses
                ' 1758573.
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1699523))
                ' The button at 14 with lookup 1699605 as its first string is built in cases 1, 4,
                ' 6 and 7. The first three of those also share the fifth argument
                ' ConstantHashValue(3726).
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1699605), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3726))
                ' Cases 4 and 6 repeat these three indexed buttons with the same arguments. Case 7
                ' keeps the type and strings but passes different fifth arguments.
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1700901), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1313), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                ' The trailing string of these indexed buttons, lookup 1673863, is also the second
                ' string of the button at 525 in cases 0, 3 and 5 and of the button at 51 in case
                ' 2. The indexed blocks use one of three types: ConstantHashValue(1105) in cases
                ' 0, 3 and 5, (1528) in cases 1, 4, 6 and 7, and (1550) in case 2.
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1690041), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3727), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1692330), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3728), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                ' From this raw row to the first MoveTo, case 1 repeats case 0 in every row except
                ' the button at 7 just below, which ends with ConstantHashValue(3729) instead of
                ' (1027). Case 1 therefore keeps the row at 6 and the older strings at 17 and 135.
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1685377))
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1683530), StringTable.GetString(1683706), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3729))
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1682342), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(867))
                ' The typed button passes ConstantHashValue(1) twice, once converted as its button
                ' type and once as its third argument, followed by ConstantHashValue(868) and
                ' (869), a literal "" and ConstantHashValue(420). None of those change between
                ' variants. Only its string does, in step with the range button at 17.
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1682342), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1317))
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3708))
                rbDZ(ConstantTable2.ConstantHashValue(6)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1681571), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1461))
                ' The first MoveTo follows the row at 6 here as in case 0, so every row from the
                ' cell row to the row at 6 is built before it. Across all variants, the rows built
                ' before this call are the ones that differ between cases; the run after it, up to
                ' the first title, does not.
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                ' The first five titles are the same as case 0's. In this block case 1 changes
                ' only the titles at 47 and 340, and the titles at 220 and 213 keep case 0's
                ' lookups.
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title and the footer at ConstantHashValue(524) share lookup 1689776 in
                ' cases 1, 2, 4 and 6. Cases 0, 3 and 5 use 1659366, and case 7 writes neither
                ' row.
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 1 is the first variant to give the title at 340 lookup 1691531, and cases
                ' 4, 6 and 7 use the same lookup. The footer at 212 takes it in exactly those
                ' cases.
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1671993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ConstantHashValue(3730) here. Its other three arguments are
                ' the same in every case: this routine's own rbDZ and f, and
                ' ConstantHashValue(85). That last value is also the slot index of the button at
                ' 85 and the second argument of the MoveTo right after.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3730), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                ' Slot 64 is written after LayoutPanel returns. If LayoutPanel stored anything at
                ' this index in the same array, this assignment replaces it, since the later write
                ' to a slot is the one that stays.
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                ' SavePage is called twice in each case, here and before the first button group,
                ' and RestorePage once, after that group. They are plain calls on f with no
                ' arguments, made at the same points in every variant.
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' The footer block here differs from case 0 only at 524 and 212, which take
                ' lookups 1689776 and 1691531. The other six footers keep case 0's strings.
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1671993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The first button group here matches case 0 row for row. All of case 1's button
                ' changes therefore fall in the group after LayoutColumns.
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657765), StringTable.GetString(1683703), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(1146)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683876), StringTable.GetString(1683869), ConstantTable2.ConstantHashValue(3710), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                ' Here slot ConstantHashValue(525) gets a different button from case 0's, and it
                ' is written first in the group. Cases 2, 4 and 6 use the same arguments for this
                ' slot.
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1689776), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(3731), ConstantTable2.ConstantHashValue(223))
                ' Cases 4, 6 and 7 build the same rows at 54, 55, 115 and 58 with the same
                ' arguments.
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1712882), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(3686), ConstantTable2.ConstantHashValue(223))
                ' The fourth arguments ConstantHashValue(3686) to (3689) at 54, 55, 115 and 58
                ' belong to this case and to cases 4, 6 and 7. Case 0's group, which cases 3 and 5
                ' repeat, uses (3721) to (3724) at the same slots, and case 2 uses (3693) to
                ' (3696).
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713020), StringTable.GetString(1713061), ConstantTable2.ConstantHashValue(3687), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713135), StringTable.GetString(1713119), ConstantTable2.ConstantHashValue(3688), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1719901), StringTable.GetString(1720005), ConstantTable2.ConstantHashValue(3689), ConstantTable2.ConstantHashValue(223))
                ' The button at 51 keeps case 0's arguments and stays the last row, even though
                ' the button at 525 moved to the front of this group. The change at 525 did not
                ' touch slot 51.
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
            ' Variant 2 shares the top of case 1 but rearranges the raw rows. Slot 37 takes the
            ' string that case 1 puts at 34, slot 34 takes the string the other variants put at
            ' 39, and slot 39 gets its own string. It has no row at ConstantHashValue(6) and no
            ' button at 1146 or 1009.
            Case 2
                ' Case 2 runs when riga is two above ConstantHashValue(451). It is the last
                ' variant to pass ConstantHashValue(350) to SetPageVisibility, and the only one
                ' that builds its cell row from lookup 1718446 with ConstantHashValue(3732).
                ric = StringTable.GetString(1649300)
                rbN = ConstantTable2.ConstantHashValue(158)
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3732), f.ComposeText(StringTable.GetString(1718446), ""), ConstantTable2.ConstantHashValue(160))
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                ' The raw rows here come in the order 37, 39, 34, each followed directly by its
                ' range button at 12, 7 and 14 in turn. Slot 37 and the button at 12 repeat case
                ' 1's raw row at 34 and its button exactly, only at a different raw slot.
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1677394))
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1677547), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1312))
                ' The range button at ConstantHashValue(7) follows this raw row here, and the
                ' range button at 14 follows the raw row at 34. The other variants pair them
                ' differently.
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1718618))
                ' Lookup 1718663 for the button at 7 is used only in this case. Its second string,
                ' 1683706, matches the second string of case 0's button at 7, and its fifth
                ' argument, ConstantHashValue(3719), matches the fifth argument of case 0's button
                ' at 12.
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1718663), StringTable.GetString(1683706), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3719))
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1685377))
                ' Lookup 1706106 and ConstantHashValue(3733) at slot 14 appear only in case 2. The
                ' second string 1652485 and the fourth argument ConstantHashValue(178) are the
                ' same as in every other case.
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1706106), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3733))
                ' The indexed buttons in case 2 use type ConstantHashValue(1550) and strings that
                ' appear in no other variant.
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1550), Enums._RangeType), StringTable.GetString(1711256), StringTable.GetString(1708482), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3734), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(0))
                ' The trailing string of case 2's indexed buttons is lookup 1672038, which every
                ' other case uses as the second string of the button at 51. In case 2 itself no
                ' button at 51 carries it.
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1550), Enums._RangeType), StringTable.GetString(1708597), StringTable.GetString(1708482), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3735), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1550), Enums._RangeType), StringTable.GetString(1708548), StringTable.GetString(1708482), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1323), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(0))
                ' Case 2 goes back to the shared rows at 190, 191, 17, 135 and 2 and builds them
                ' exactly as cases 0 and 1 do, including the lookup 1682342 at 17 and 135 and
                ' ConstantHashValue(1317) at 2.
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1682342), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(867))
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1682342), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1317))
                ' The button at 8 keeps case 0's strings and fourth argument but ends with
                ' ConstantHashValue(3736), which no other case uses. Case 2 has no row at 6, so
                ' this is the last row built before the first MoveTo.
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3736))
                ' Case 2 writes no row at ConstantHashValue(6). Cases 5, 6 and 7 also leave it
                ' unwritten, while cases 0, 1, 3 and 4 fill it.
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title 47 uses case 1's lookup 1689776, while title 340 goes back to case 0's
                ' 1673860. This variant's titles therefore mix the two earlier variants before
                ' taking new lookups at 220 and 213.
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In this variant the titles at 220 and 213 and the footers at 45 and 114 use
                ' lookups 1731623 and 1732324. No other case uses them.
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1731623), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1732324), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ConstantHashValue(3737) here. When it runs, the titles at
                ' 220 and 213 with this case's own lookups are already in rbDZ, while their
                ' footers at 45 and 114 are not yet written.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3737), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1731623), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1732324), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The first button group in case 2 has six rows. Neither the button at 1146 nor
                ' the one at 1009 is built, so the button at 233 is followed directly by the
                ' button at 56.
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657765), StringTable.GetString(1683703), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                ' The button at ConstantHashValue(233) reuses the string of the title at 213 and
                ' the footer at 114, lookup 1732324. The other variants give this slot lookup
                ' 1683895.
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1732324), StringTable.GetString(1730589), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1689776), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(3731), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(51) gets the button that cases 0, 3 and 5 put at 525. The
                ' button the other variants put at 51 is not built in case 2.
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673860), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(3692), ConstantTable2.ConstantHashValue(223))
                ' The buttons at 54, 55, 115 and 58 use lookups and fourth arguments,
                ' ConstantHashValue(3693) to (3696), that no other case uses. Because they come
                ' after 525 and 51 here, they are the last four rows of the case.
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1730782), StringTable.GetString(1708482), ConstantTable2.ConstantHashValue(3693), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1735856), StringTable.GetString(1735922), ConstantTable2.ConstantHashValue(3694), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1735970), StringTable.GetString(1735941), ConstantTable2.ConstantHashValue(3695), ConstantTable2.ConstantHashValue(223))
                ' Case 2 ends with the button at 58. A row added after it in this case is still
                ' built after LayoutColumns, like every other row of the second group.
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1736029), StringTable.GetString(1736067), ConstantTable2.ConstantHashValue(3696), ConstantTable2.ConstantHashValue(223))
            ' Variant 3 is the first to pass ConstantHashValue(507) to SetPageVisibility. It
            ' reuses case 0's cell lookup with value ConstantHashValue(3738). It swaps the strings
            ' of the rows at 17 and 135, and of the row at 8, and builds the row at 6 with range
            ' type ConstantHashValue(104). Its button at 85 differs, and it writes 1009 instead of
            ' 1146.
            Case 3
                ' As in every case, ric, rbN and the new array are set before the first call on f.
                ' If a later call on f throws, a caller that passed plain variables already sees
                ' these three values, together with whichever rows were written before the throw.
                ric = StringTable.GetString(1649300)
                rbN = ConstantTable2.ConstantHashValue(158)
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3738), f.ComposeText(StringTable.GetString(1672611), ""), ConstantTable2.ConstantHashValue(160))
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                ' Lookup 1736603 is the raw row at 37 in cases 3 and 5 and the raw row at 34 in
                ' cases 4 and 6, so the same string lands in different slots depending on the
                ' variant.
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1736603))
                ' The button at 14 keeps case 0's first string 1652359 but ends with
                ' ConstantHashValue(1237), a value that only case 5 shares.
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1652359), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(1237))
                ' The indexed block uses case 0's type, strings and trailing lookup. Only the
                ' fifth arguments differ: ConstantHashValue(3739), (3740) and (1238), the same set
                ' case 5 uses.
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1650980), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3739), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1663147), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3740), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1657692), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1238), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                ' Lookup 1727369 at slot 34 is used only in cases 3 and 5, and in both it is
                ' followed by the button at 12 ending with ConstantHashValue(1225).
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1727369))
                ' The button at 12 pairs case 0's first string 1685075 with second string 1683706,
                ' the string case 0 gives its button at 7, and ends with ConstantHashValue(1225).
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1685075), StringTable.GetString(1683706), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1225))
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1746277))
                ' In cases 3 and 5 the buttons at 12 and 7 have swapped second strings compared
                ' with case 0: 1683706 now sits at 12 and 1685152 at 7. Cases 4, 6 and 7 also give
                ' the button at 7 lookup 1685152, but keep 1685152 at 12 as well in the cases that
                ' build that slot.
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1740550), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3698))
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                ' From case 3 on, this range button and the typed button at ConstantHashValue(135)
                ' both use lookup 1740763 with ConstantHashValue(3699).
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1740763), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(3699))
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1740763), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1451))
                ' The rows at 8 and 6 in this case share second string 1738955, just as they
                ' shared 1682439 in cases 0 and 1. The first string of the row at 8, lookup
                ' 1682482, is the same in every case.
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1487))
                ' Only cases 3 and 4 build this row with range type ConstantHashValue(104) and
                ' ConstantHashValue(194). Cases 0 and 1 use ConstantHashValue(111) and
                ' ConstantHashValue(187) here.
                rbDZ(ConstantTable2.ConstantHashValue(6)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(104), Enums._RangeType), StringTable.GetString(1739021), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(3700))
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1659366), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 3 and 4 use lookup 1738448 for this title and for the footer at
                ' ConstantHashValue(114).
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1738448), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ConstantHashValue(3741). The row at 6 with range type
                ' ConstantHashValue(104) is already in rbDZ when it runs, but the button at 1009
                ' is written afterwards, in the first button group.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3741), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1659366), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1738448), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' In cases 3 to 7 the button at ConstantHashValue(85) uses lookups 1737089 and
                ' 1737186 instead of repeating the title at 147.
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737089), StringTable.GetString(1737186), ConstantTable2.ConstantHashValue(3702), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(1009) is written only in cases 3 and 4.
                rbDZ(ConstantTable2.ConstantHashValue(1009)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737218), StringTable.GetString(1737283), ConstantTable2.ConstantHashValue(2487), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681807), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(3721), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1674592), StringTable.GetString(1674587), ConstantTable2.ConstantHashValue(3722), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1674580), StringTable.GetString(1674569), ConstantTable2.ConstantHashValue(3723), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673905), StringTable.GetString(1673875), ConstantTable2.ConstantHashValue(3724), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673860), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(3692), ConstantTable2.ConstantHashValue(223))
                ' Case 3 ends here with the button at 51, as case 0 does.
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
            ' Variant 4 combines the top rows of case 1 (cell lookup, raw rows and indexed
            ' buttons) with value ConstantHashValue(3742) and ConstantHashValue(3743) at slot 12.
            ' From slot 39 to slot 6 it matches case 3. Its titles at 47 and 340 follow case 1,
            ' and 213 follows case 3. The group after LayoutColumns matches case 1.
            Case 4
                ' Case 4 runs when riga is four above ConstantHashValue(451). Like case 3 it
                ' passes ConstantHashValue(507) to SetPageVisibility and builds both a row at 6
                ' and a button at 1009.
                ric = StringTable.GetString(1649300)
                rbN = ConstantTable2.ConstantHashValue(158)
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3742), f.ComposeText(StringTable.GetString(1677491), ""), ConstantTable2.ConstantHashValue(160))
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                ' Lookup 1736603 here is the string that cases 3 and 5 use for the raw row at 37.
                ' Case 4 follows case 1's slot order 34, 12, 37, 14, but not case 1's string for
                ' this slot, which was 1677394.
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1736603))
                ' ConstantHashValue(3743) ends the button at 12 only in cases 4 and 6. Its
                ' strings, 1677547 and 1685152, are the ones cases 1 and 2 use at this slot.
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1677547), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3743))
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1699523))
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1699605), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3726))
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1700901), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1313), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1690041), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3727), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1692330), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3728), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1746277))
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1740550), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3698))
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1740763), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(3699))
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1740763), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1451))
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1487))
                rbDZ(ConstantTable2.ConstantHashValue(6)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(104), Enums._RangeType), StringTable.GetString(1739021), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(3700))
                ' Case 4 keeps the row at 6 before this MoveTo, so one more row is built before
                ' the call here than in cases 5 and 6, which otherwise share these rows.
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1738448), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ConstantHashValue(3744). The rows at 6 and 1009, which case
                ' 4 shares with case 3, fall on opposite sides of this call: the row at 6 is
                ' already written, and the button at 1009 is not.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3744), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1738448), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737089), StringTable.GetString(1737186), ConstantTable2.ConstantHashValue(3702), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                ' The button at 1009 is built between the buttons at 233 and 56, the same position
                ' the button at 1146 takes in cases 0 and 1. Both are optional rows in the same
                ' spot, and no case builds both.
                rbDZ(ConstantTable2.ConstantHashValue(1009)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737218), StringTable.GetString(1737283), ConstantTable2.ConstantHashValue(2487), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                ' Case 4 builds the button at 525 first in the second group, following case 1's
                ' order rather than case 3's, which builds it fifth.
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1689776), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(3731), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1712882), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(3686), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713020), StringTable.GetString(1713061), ConstantTable2.ConstantHashValue(3687), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713135), StringTable.GetString(1713119), ConstantTable2.ConstantHashValue(3688), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1719901), StringTable.GetString(1720005), ConstantTable2.ConstantHashValue(3689), ConstantTable2.ConstantHashValue(223))
                ' Case 4 ends with the button at 51, after the buttons at 54 to 58 that it shares
                ' with case 1.
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
            ' Variant 5 matches case 3 up to the typed button at ConstantHashValue(135). It then
            ' differs: the range button at 2 ends with ConstantHashValue(1239), there is no row at
            ' 6, title 213 and footer 114 use lookup 1767539, and there is no button at 1009. The
            ' group after LayoutColumns matches case 0.
            Case 5
                ' Case 5 runs when riga is five above ConstantHashValue(451). Every statement from
                ' here through the typed button at 135 is the same as in case 3, including the
                ' cell row, the raw rows and the indexed block.
                ric = StringTable.GetString(1649300)
                rbN = ConstantTable2.ConstantHashValue(158)
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3738), f.ComposeText(StringTable.GetString(1672611), ""), ConstantTable2.ConstantHashValue(160))
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1736603))
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1652359), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(1237))
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1650980), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3739), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1663147), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3740), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1105), Enums._RangeType), StringTable.GetString(1657692), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1238), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1727369))
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1685075), StringTable.GetString(1683706), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1225))
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1746277))
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1740550), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3698))
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1740763), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(3699))
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1740763), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                ' Cases 5 and 6 end this row with ConstantHashValue(1239). Cases 0 to 2 use
                ' ConstantHashValue(1317), cases 3 and 4 use ConstantHashValue(1451), and case 7
                ' uses ConstantHashValue(3747).
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1239))
                ' Case 5 has no row at 6, so the button at 8 is the last row built before the
                ' first MoveTo. It keeps case 3's second string 1738955 and fifth argument
                ' ConstantHashValue(1487).
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1487))
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 47 and 340 follow case 3 here. In the whole title block, only the title
                ' at 213 differs from case 3.
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1659366), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 5 and 6 use lookup 1767539 for this title and for the footer at
                ' ConstantHashValue(114).
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1767539), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ConstantHashValue(3745). This routine has not written slot
                ' 6 in case 5, so when the call starts that slot still holds the Nothing the ReDim
                ' put there, unless something outside this routine changed it.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3745), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1659366), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1673860), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1767539), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The first button group in case 5 has six rows, the same six as in cases 6 and 7,
                ' with no button at 1146 or 1009.
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737089), StringTable.GetString(1737186), ConstantTable2.ConstantHashValue(3702), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681807), StringTable.GetString(1650949), ConstantTable2.ConstantHashValue(3721), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1674592), StringTable.GetString(1674587), ConstantTable2.ConstantHashValue(3722), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1674580), StringTable.GetString(1674569), ConstantTable2.ConstantHashValue(3723), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673905), StringTable.GetString(1673875), ConstantTable2.ConstantHashValue(3724), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1673860), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(3692), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
            ' Variant 6 matches case 4 up to the typed button at ConstantHashValue(135). It then
            ' differs: the range button at 2 ends with ConstantHashValue(1239), there is no row at
            ' 6, title 213 and footer 114 use lookup 1767539, and there is no button at 1009. The
            ' group after LayoutColumns matches case 4.
            Case 6
                ' Case 6 runs when riga is six above ConstantHashValue(451). It is the last case
                ' that builds the raw row at 34 and the button at 12.
                ric = StringTable.GetString(1649300)
                rbN = ConstantTable2.ConstantHashValue(158)
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3742), f.ComposeText(StringTable.GetString(1677491), ""), ConstantTable2.ConstantHashValue(160))
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1674349))
                rbDZ(ConstantTable2.ConstantHashValue(34)) = f.FormatRaw(StringTable.GetString(1736603))
                rbDZ(ConstantTable2.ConstantHashValue(12)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1677547), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3743))
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1699523))
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1699605), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3726))
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1700901), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1313), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1690041), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3727), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1692330), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3728), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1746277))
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1740550), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3698))
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1740763), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(3699))
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1740763), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1239))
                ' Case 6 writes no row at 6, so the button at 8, unchanged from case 4, is the
                ' last row before the first MoveTo.
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1487))
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 47 and 340 follow case 4 with lookups 1689776 and 1691531, while the
                ' title at 213 follows case 5 with 1767539. The footers below take the same split.
                rbDZ(ConstantTable2.ConstantHashValue(47)) = f.MakeTitle(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1767539), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ConstantHashValue(3746). Of its four arguments only this
                ' first one differs between cases 5 and 6, as it does between any two cases.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3746), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(524)) = f.MakeFooter(StringTable.GetString(1689776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1767539), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The first group has six buttons. The button at 1009 that case 4 builds in this
                ' group is not built in case 6.
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737089), StringTable.GetString(1737186), ConstantTable2.ConstantHashValue(3702), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                ' The second group repeats case 4's, starting with the button at 525 built from
                ' title 47's lookup 1689776 and ending with the button at 51.
                rbDZ(ConstantTable2.ConstantHashValue(525)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1689776), StringTable.GetString(1651071), ConstantTable2.ConstantHashValue(3731), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1712882), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(3686), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713020), StringTable.GetString(1713061), ConstantTable2.ConstantHashValue(3687), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713135), StringTable.GetString(1713119), ConstantTable2.ConstantHashValue(3688), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1719901), StringTable.GetString(1720005), ConstantTable2.ConstantHashValue(3689), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
            ' Variant 7 has its own cell lookup and value, and it is the only case that changes
            ' the plain row at ConstantHashValue(36). It writes no rows at 34, 12 or 6, no title
            ' at 47, no footer at 524 and no button at 525.
            Case 7
                ' Case 7 runs when riga is seven above ConstantHashValue(451), the largest
                ' difference the Select handles. A difference of eight or more, or any negative
                ' difference, runs no case at all.
                ric = StringTable.GetString(1649300)
                rbN = ConstantTable2.ConstantHashValue(158)
                ReDim rbDZ(rbN + ConstantTable2.ConstantHashValue(1) - 1)
                f.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Lookup 1759636 and ConstantHashValue(3697) build the cell row only in this case.
                ' The positioned labels, the plain rows at 23 and 35 and the range buttons at 25
                ' and 24 that follow are the same as in every other case.
                rbDZ(ConstantTable2.ConstantHashValue(1)) = f.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3697), f.ComposeText(StringTable.GetString(1759636), ""), ConstantTable2.ConstantHashValue(160))
                rbDZ(ConstantTable2.ConstantHashValue(164)) = f.BuildLabelPositioned(StringTable.GetString(1673977), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(166)) = f.BuildLabelPositioned(StringTable.GetString(1673963), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                rbDZ(ConstantTable2.ConstantHashValue(23)) = f.FormatPlain(StringTable.GetString(1673926))
                rbDZ(ConstantTable2.ConstantHashValue(35)) = f.FormatPlain(StringTable.GetString(1674047))
                rbDZ(ConstantTable2.ConstantHashValue(25)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType), StringTable.GetString(1683907), StringTable.GetString(1674296), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                rbDZ(ConstantTable2.ConstantHashValue(24)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType), StringTable.GetString(1657789), StringTable.GetString(1682439), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' Every other variant uses lookup 1674349 for this row.
                rbDZ(ConstantTable2.ConstantHashValue(36)) = f.FormatPlain(StringTable.GetString(1758367))
                ' Lookup 1758573 for the raw row at 37 is also used only in this case, so the
                ' plain row at 36 and the raw row at 37 both carry lookups that no other variant
                ' uses.
                rbDZ(ConstantTable2.ConstantHashValue(37)) = f.FormatRaw(StringTable.GetString(1758573))
                ' Case 7 goes straight from the raw row at 37 and its range button to the indexed
                ' buttons. It writes no raw row at 34 and no range button at 12.
                rbDZ(ConstantTable2.ConstantHashValue(14)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1699605), StringTable.GetString(1652485), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3684))
                ' These keep case 1's type and strings but pass ConstantHashValue(1297), (1307)
                ' and (1315) as the fifth argument.
                rbDZ(ConstantTable2.ConstantHashValue(236)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1700901), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1297), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(238)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1690041), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1307), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(261)) = f.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(1528), Enums._RangeType), StringTable.GetString(1692330), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1315), StringTable.GetString(1673863), ConstantTable2.ConstantHashValue(0))
                ' From the raw row at 39 through the typed button at 135, case 7 matches cases 3
                ' to 6 argument for argument.
                rbDZ(ConstantTable2.ConstantHashValue(39)) = f.FormatRaw(StringTable.GetString(1746277))
                rbDZ(ConstantTable2.ConstantHashValue(7)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType), StringTable.GetString(1740550), StringTable.GetString(1685152), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3698))
                rbDZ(ConstantTable2.ConstantHashValue(190)) = f.FormatPlain(StringTable.GetString(1682293))
                rbDZ(ConstantTable2.ConstantHashValue(191)) = f.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), Enums._ToolButton))
                rbDZ(ConstantTable2.ConstantHashValue(17)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(12), Enums._RangeType), StringTable.GetString(1740763), StringTable.GetString(1680409), ConstantTable2.ConstantHashValue(283), ConstantTable2.ConstantHashValue(3699))
                rbDZ(ConstantTable2.ConstantHashValue(135)) = f.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1740763), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(869), "", ConstantTable2.ConstantHashValue(420))
                ' The range button at ConstantHashValue(2) ends with ConstantHashValue(3747) only
                ' in this case.
                rbDZ(ConstantTable2.ConstantHashValue(2)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), Enums._RangeType), StringTable.GetString(1659502), StringTable.GetString(1659461), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(3747))
                ' The button at 8 keeps the form used from case 3 on, with second string 1738955
                ' and ConstantHashValue(1487), so the rows around the first MoveTo are the same as
                ' in cases 5 and 6.
                rbDZ(ConstantTable2.ConstantHashValue(8)) = f.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType), StringTable.GetString(1682482), StringTable.GetString(1738955), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1487))
                ' Case 7 writes no row at ConstantHashValue(6).
                f.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                rbDZ(ConstantTable2.ConstantHashValue(28)) = f.FormatPlain(StringTable.GetString(1659447))
                rbDZ(ConstantTable2.ConstantHashValue(3)) = f.BuildLabelTextBasic(StringTable.GetString(1659402), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                rbDZ(ConstantTable2.ConstantHashValue(30)) = f.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                f.Indent()
                rbDZ(ConstantTable2.ConstantHashValue(16)) = f.BuildLabelA()
                f.Unindent()
                rbDZ(ConstantTable2.ConstantHashValue(208)) = f.BuildLabelA()
                rbDZ(ConstantTable2.ConstantHashValue(209)) = f.BuildLabelC()
                rbDZ(ConstantTable2.ConstantHashValue(158)) = f.FormatDefault()
                rbDZ(ConstantTable2.ConstantHashValue(27)) = f.BuildLabelB()
                rbDZ(ConstantTable2.ConstantHashValue(105)) = f.TextHeadingC()
                rbDZ(ConstantTable2.ConstantHashValue(65)) = f.MakeTitle(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(120)) = f.MakeTitle(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(147)) = f.MakeTitle(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(110)) = f.MakeTitle(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(98)) = f.MakeTitle(StringTable.GetString(1681661), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 7 has no title at ConstantHashValue(47), so only eight titles are written
                ' here.
                rbDZ(ConstantTable2.ConstantHashValue(340)) = f.MakeTitle(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Titles 340 and 220 use lookups 1691531 and 1672850, the same as in cases 1, 4
                ' and 6, and their footers at 212 and 45 below use the same lookups.
                rbDZ(ConstantTable2.ConstantHashValue(220)) = f.MakeTitle(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title and the footer at ConstantHashValue(114) use lookup 1683895, the same
                ' first string as the button at ConstantHashValue(233).
                rbDZ(ConstantTable2.ConstantHashValue(213)) = f.MakeTitle(StringTable.GetString(1683895), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(215)) = f.FormatPlain(StringTable.GetString(1682173))
                rbDZ(ConstantTable2.ConstantHashValue(48)) = f.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), Enums._ButtonType), StringTable.GetString(1682155), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Only this variant passes ConstantHashValue(960) to LayoutPanel. The other cases
                ' use numbers from 3720 upward.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(960), rbDZ, f, ConstantTable2.ConstantHashValue(85))
                ' The second MoveTo follows LayoutPanel here with the same arguments as in every
                ' case, even though LayoutPanel's own first argument differs.
                f.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                rbDZ(ConstantTable2.ConstantHashValue(64)) = f.TextHeadingE()
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' The first four footers, at 41, 21, 118 and 108, are the same in all eight cases,
                ' as are the titles whose strings they repeat.
                rbDZ(ConstantTable2.ConstantHashValue(41)) = f.MakeFooter(StringTable.GetString(1683907), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(21)) = f.MakeFooter(StringTable.GetString(1657789), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(118)) = f.MakeFooter(StringTable.GetString(1657765), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(108)) = f.MakeFooter(StringTable.GetString(1657736), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 7 has no footer at ConstantHashValue(524), matching the absent title at 47.
                rbDZ(ConstantTable2.ConstantHashValue(212)) = f.MakeFooter(StringTable.GetString(1691531), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(45)) = f.MakeFooter(StringTable.GetString(1672850), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(114)) = f.MakeFooter(StringTable.GetString(1683895), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                rbDZ(ConstantTable2.ConstantHashValue(121)) = f.FormatPlain(StringTable.GetString(1671961))
                f.SavePage()
                f.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The first group here is the six-button group shared with cases 5 and 6,
                ' including the button at 85 with lookups 1737089 and 1737186.
                rbDZ(ConstantTable2.ConstantHashValue(117)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683907), StringTable.GetString(1674153), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(11)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657789), StringTable.GetString(1672249), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(85)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1737089), StringTable.GetString(1737186), ConstantTable2.ConstantHashValue(3702), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(57)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1657736), StringTable.GetString(1683749), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(233)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1683895), StringTable.GetString(1683872), ConstantTable2.ConstantHashValue(3703), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(56)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1681661), StringTable.GetString(1681761), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                f.RestorePage()
                f.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                ' Case 7 builds no button at ConstantHashValue(525). The other five rows of this
                ' group match cases 4 and 6.
                rbDZ(ConstantTable2.ConstantHashValue(54)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1712882), StringTable.GetString(1691473), ConstantTable2.ConstantHashValue(3686), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(55)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713020), StringTable.GetString(1713061), ConstantTable2.ConstantHashValue(3687), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(115)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1713135), StringTable.GetString(1713119), ConstantTable2.ConstantHashValue(3688), ConstantTable2.ConstantHashValue(223))
                rbDZ(ConstantTable2.ConstantHashValue(58)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1719901), StringTable.GetString(1720005), ConstantTable2.ConstantHashValue(3689), ConstantTable2.ConstantHashValue(223))
                ' This is the last statement of the Select. After it control leaves the Select and
                ' the Sub returns. ric, rbN and rbDZ keep the values written in this case, and
                ' nothing here clears the slots the case did not write.
                rbDZ(ConstantTable2.ConstantHashValue(51)) = f.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(1672850), StringTable.GetString(1672038), ConstantTable2.ConstantHashValue(880), ConstantTable2.ConstantHashValue(223))
        End Select
    End Sub

End Module
