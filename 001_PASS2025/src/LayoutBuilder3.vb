' Fills a caller-supplied array of layout entries for one of several panel variants, picked by how
' far ss lies from a table value, and sets the row count and a shared text in sh. Most entries
' come from builder methods on the PanelState passed as gc. Other gc calls sit between the
' builders (group open and close, margins, indent, page save and restore, column layout), and
' later builders run against whatever state those calls leave, so the order of calls inside a
' variant matters. Every text comes from StringTable by numeric id, and every number, slot index
' and enum value comes from ConstantTable2.ConstantHashValue. Two variants run their steps through
' a loop whose next label is the stored state XORed with a table value, and they end only at a
' Return.
Imports PASS_2025.Enums

''' <summary>
''' The module holds this one routine and no fields, so nothing is kept between calls; every result
''' goes back through the ByRef parameters.
''' </summary>
Module LayoutBuilder3

    ''' <summary>
    ''' ss is only read, to choose the variant; sh, num_row and clist are outputs written by the
    ''' building variants. clist is reallocated inside each building variant, so its incoming size
    ''' and contents don't matter there. gc is ByRef, so the method works on the caller's own
    ''' instance even if PanelState is a value type, and every grouping, margin or page call made
    ''' here stays in effect after the method returns.
    ''' </summary>
    Public Sub BuildLayout(ByRef ss As Integer, ByRef sh As String, ByRef num_row As Integer, ByRef clist() As String, ByRef gc As PanelLayoutHelper.PanelState)

        ' The variant number is the distance of ss from ConstantHashValue(122). For example, if ss
        ' equals ConstantHashValue(122) + 2, the difference is 2 and the Case 2 block runs.
        ' Differences of 3, 4 and 5, and any value without a Case, produce no output. In those
        ' cases sh, num_row and clist keep whatever the caller passed in.
        Select Case ss - ConstantTable2.ConstantHashValue(122)
            Case 0
                ' Cases 0, 1, 2, 6 and 7 all set sh from the same text id, 1916282, so the caller
                ' gets the same sh whichever of those variants is built.
                sh = StringTable.GetText(1916282)

                Dim textA As String
                Dim textB As String
                Dim textC As String
                Dim textD As String
                Dim textE As String
                Dim textF As String
                Dim combined As String
                ' Slot indices used below must lie inside the array sized from num_row. The slot
                ' at ConstantHashValue(448) further down is this same num_row value, so it fits
                ' only because the ReDim adds ConstantHashValue(1) to the length.
                num_row = ConstantTable2.ConstantHashValue(448)
                ' ReDim without Preserve throws away the caller's array and allocates a new one.
                ' Its length is num_row + ConstantHashValue(1). With num_row = n and
                ' ConstantHashValue(1) = k, the valid indices run from 0 to n + k - 1. Any slot
                ' this variant never assigns stays Nothing. Any computed index outside that range
                ' raises IndexOutOfRangeException part way through, leaving gc changed and clist
                ' partly filled.
                ReDim clist(num_row + ConstantTable2.ConstantHashValue(1) - 1)
                ' Case 0 prepares the page with SetPageVisibility, while cases 2, 6 and 7 use
                ' InitPage. The last argument is the Boolean result of comparing
                ' ConstantHashValue(1) with zero, not a literal.
                gc.SetPageVisibility(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' These six texts feed the first concatenated list. The same variables are
                ' reassigned below for the second and third lists, so each list must be
                ' concatenated before its inputs are overwritten.
                textA = StringTable.GetText(1916409)
                textB = StringTable.GetText(1916362)
                textC = StringTable.GetText(1916423)
                textD = StringTable.GetText(1916616)
                textE = StringTable.GetText(1916774)
                textF = StringTable.GetText(1916744)
                ' The array's upper bound is ConstantHashValue(6) - 1. The slots assigned below
                ' alternate a list text and the 1916860 text in the order they are written.
                ' String.Concat joins in index order, not assignment order, so the shape of the
                ' result depends on the values ConstantHashValue returns for these slot indices.
                Dim firstParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                firstParts(ConstantTable2.ConstantHashValue(0)) = textA
                firstParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                firstParts(ConstantTable2.ConstantHashValue(2)) = textD
                firstParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                firstParts(ConstantTable2.ConstantHashValue(7)) = textE
                firstParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(1916860)
                firstParts(ConstantTable2.ConstantHashValue(8)) = textF
                ' String.Concat treats Nothing elements as empty, so any slot left unassigned in
                ' firstParts contributes no characters instead of throwing.
                combined = String.Concat(firstParts)
                ' The concatenated list goes through gc.JoinItems together with the 1867782 text,
                ' and that result becomes one argument of FormatCellRange. The cell entry
                ' therefore depends on the current combined value, which is why this line must
                ' stay before combined is rebuilt for the second list.
                clist(ConstantTable2.ConstantHashValue(1)) = gc.FormatCellRange(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(4296), ConstantTable2.ConstantHashValue(3122), gc.JoinItems(combined, StringTable.GetText(1867782)), ConstantTable2.ConstantHashValue(116))
                ' FormatPlain entries are plain text rows placed between the interactive entries.
                ' Their slot index, not their position in this code, decides where they sit in
                ' clist.
                clist(ConstantTable2.ConstantHashValue(295)) = gc.FormatPlain(StringTable.GetText(1916862))
                ' CType from Integer to an enum does not check that the number is a defined
                ' member, so whatever ConstantHashValue(1) returns is passed on as a _ButtonType
                ' value. The same holds for every _RangeType, _ButtonType and _ToolButton
                ' conversion in this method.
                clist(ConstantTable2.ConstantHashValue(6)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1916845), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4297), ConstantTable2.ConstantHashValue(2867), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(149))
                clist(ConstantTable2.ConstantHashValue(395)) = gc.FormatPlain(StringTable.GetText(1916823))
                clist(ConstantTable2.ConstantHashValue(268)) = gc.FormatPlain(StringTable.GetText(1916813))
                clist(ConstantTable2.ConstantHashValue(272)) = gc.FormatPlain(StringTable.GetText(1916803))
                ' Each BuildRangeButton call takes a range kind, two text ids and two numbers. The
                ' two calls here differ in all five arguments, so they are independent entries
                ' rather than copies.
                clist(ConstantTable2.ConstantHashValue(25)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(1916915), StringTable.GetText(1916906), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                clist(ConstantTable2.ConstantHashValue(24)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(1907229), StringTable.GetText(1907213), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                clist(ConstantTable2.ConstantHashValue(273)) = gc.FormatPlain(StringTable.GetText(1907533))
                ' The second list reuses textA to textD. textE and textF still hold their
                ' first-list values, but secondParts reads only textA to textD, so those leftovers
                ' don't reach the second list.
                textA = StringTable.GetText(1907641)
                textB = StringTable.GetText(1907618)
                textC = StringTable.GetText(1907705)
                textD = StringTable.GetText(1907692)
                ' secondParts has the same size and slot pattern as firstParts: four list texts
                ' with the 1916860 text between each pair.
                Dim secondParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                secondParts(ConstantTable2.ConstantHashValue(0)) = textA
                secondParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                secondParts(ConstantTable2.ConstantHashValue(2)) = textB
                secondParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                secondParts(ConstantTable2.ConstantHashValue(7)) = textC
                secondParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(1916860)
                secondParts(ConstantTable2.ConstantHashValue(8)) = textD
                combined = String.Concat(secondParts)
                ' The button's second text is the 1907651 text with the whole second list appended
                ' by &, so the prefix always comes before the list. The same prefix is used with
                ' the third list further down.
                clist(ConstantTable2.ConstantHashValue(518)) = gc.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1907671), StringTable.GetText(1907651) & combined, ConstantTable2.ConstantHashValue(264))
                ' These three range buttons share the range kind from ConstantHashValue(458), the
                ' 1905781 second text and the ConstantHashValue(330) number. They differ only in
                ' label and in the last number.
                clist(ConstantTable2.ConstantHashValue(8)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1905718), StringTable.GetText(1905781), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                clist(ConstantTable2.ConstantHashValue(13)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931600), StringTable.GetText(1905781), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                clist(ConstantTable2.ConstantHashValue(14)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931764), StringTable.GetText(1905781), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                clist(ConstantTable2.ConstantHashValue(17)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(1929485), StringTable.GetText(1929598), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                clist(ConstantTable2.ConstantHashValue(519)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(1929590), StringTable.GetText(1929565), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                clist(ConstantTable2.ConstantHashValue(71)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(1929552), StringTable.GetText(1929656), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Third list: five texts this time. textF is not reassigned and thirdParts does
                ' not read it.
                textA = StringTable.GetText(1918149)
                textB = StringTable.GetText(1918210)
                textC = StringTable.GetText(1918434)
                textD = StringTable.GetText(1918589)
                textE = StringTable.GetText(1918572)
                ' thirdParts is sized from ConstantHashValue(25) and has two more slots than the
                ' earlier lists, for the fifth text and one more 1916860 separator. The same
                ' index-order rule for String.Concat applies.
                Dim thirdParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                thirdParts(ConstantTable2.ConstantHashValue(0)) = textA
                thirdParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                thirdParts(ConstantTable2.ConstantHashValue(2)) = textB
                thirdParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                thirdParts(ConstantTable2.ConstantHashValue(7)) = textC
                thirdParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(1916860)
                thirdParts(ConstantTable2.ConstantHashValue(8)) = textD
                thirdParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(1916860)
                thirdParts(ConstantTable2.ConstantHashValue(24)) = textE
                combined = String.Concat(thirdParts)
                ' This button has the same shape as the earlier BuildFullButtonSize call. It
                ' differs in label text and in taking the third list after the 1907651 prefix.
                clist(ConstantTable2.ConstantHashValue(152)) = gc.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1918618), StringTable.GetText(1907651) & combined, ConstantTable2.ConstantHashValue(264))
                ' The entries at slots ConstantHashValue(398) and ConstantHashValue(520) are built
                ' with exactly the same arguments as those stored at ConstantHashValue(13) and
                ' ConstantHashValue(14). Each call still returns its own value, and each is
                ' written to its own slot.
                clist(ConstantTable2.ConstantHashValue(398)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931600), StringTable.GetText(1905781), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                clist(ConstantTable2.ConstantHashValue(520)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931764), StringTable.GetText(1905781), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' These two differ from the earlier buttons at ConstantHashValue(17) and
                ' ConstantHashValue(71) only in their last number (651 and 652 in place of 646 and
                ' 650).
                clist(ConstantTable2.ConstantHashValue(521)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(1929485), StringTable.GetText(1929598), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                clist(ConstantTable2.ConstantHashValue(522)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(1929552), StringTable.GetText(1929656), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                clist(ConstantTable2.ConstantHashValue(282)) = gc.FormatPlain(StringTable.GetText(1918926))
                clist(ConstantTable2.ConstantHashValue(2)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetText(1917095), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(2224))
                ' EndGroup closes the group of entries above. The button on the next line is built
                ' outside any group, and BeginGroup then opens a new group for the entries that
                ' follow. Moving any of these three lines changes which entries fall inside a
                ' group.
                gc.EndGroup()
                clist(ConstantTable2.ConstantHashValue(654)) = gc.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1917170), StringTable.GetText(1917095), ConstantTable2.ConstantHashValue(420))
                gc.BeginGroup()
                clist(ConstantTable2.ConstantHashValue(297)) = gc.FormatPlain(StringTable.GetText(1917166))
                ' The tool button takes only its kind, converted from ConstantHashValue(8) without
                ' a range check.
                clist(ConstantTable2.ConstantHashValue(329)) = gc.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                clist(ConstantTable2.ConstantHashValue(15)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(1917125), StringTable.GetText(1917216), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2885))
                clist(ConstantTable2.ConstantHashValue(7)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(1917184), StringTable.GetText(1917269), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2213))
                clist(ConstantTable2.ConstantHashValue(16)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(1917271), StringTable.GetText(1917269), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2213))
                ' The indent set here applies to the entries built after it in this block. In case
                ' 0, EndGroup is the next structural call, so these entries are the only ones
                ' built under this indent before the group closes.
                gc.SetIndent(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                clist(ConstantTable2.ConstantHashValue(304)) = gc.FormatPlain(StringTable.GetText(1917362))
                clist(ConstantTable2.ConstantHashValue(3)) = gc.BuildLabelTextBasic(StringTable.GetText(1917421), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The index given to BuildLabelForIndex is the same expression as the slot that
                ' receives the panel header two lines below. The label and the header therefore
                ' refer to one clist position, and changing either index without the other breaks
                ' that link.
                clist(ConstantTable2.ConstantHashValue(30)) = gc.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                gc.EndGroup()
                ' The header is built between EndGroup and BeginGroup, so it belongs to neither
                ' the group above nor the one below.
                clist(ConstantTable2.ConstantHashValue(28)) = gc.BuildPanelHeader()
                gc.BeginGroup()
                ' LayoutDefault receives clist itself and may fill slots directly. Any slot it
                ' writes that this method assigns afterward is replaced by the later assignment.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), clist, gc)
                clist(ConstantTable2.ConstantHashValue(11)) = gc.BuildLabelA()
                clist(ConstantTable2.ConstantHashValue(98)) = gc.BuildLabelC()
                clist(ConstantTable2.ConstantHashValue(471)) = gc.FormatDefault()
                clist(ConstantTable2.ConstantHashValue(27)) = gc.BuildLabelB()
                clist(ConstantTable2.ConstantHashValue(136)) = gc.TextHeadingC()
                ' SavePage comes before SetMargins. The margins set next apply to the eight
                ' MakeTitle entries below. Case 0 calls SavePage again before the button block and
                ' calls RestorePage only once, before LayoutColumns.
                gc.SavePage()
                gc.SetMargins(ConstantTable2.ConstantHashValue(674), ConstantTable2.ConstantHashValue(206))
                ' Every MakeTitle call in this block passes the same numeric arguments:
                ' ConstantHashValue(15), 210, 211 and three ConstantHashValue(0). Only the text id
                ' and the target slot differ from title to title.
                clist(ConstantTable2.ConstantHashValue(65)) = gc.MakeTitle(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(180)) = gc.MakeTitle(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(120)) = gc.MakeTitle(StringTable.GetText(1923966), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(274)) = gc.MakeTitle(StringTable.GetText(1923918), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(299)) = gc.MakeTitle(StringTable.GetText(1923906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(472)) = gc.MakeTitle(StringTable.GetText(1929485), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(72)) = gc.MakeTitle(StringTable.GetText(1924006), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This slot index equals num_row. It is valid only because the ReDim length is
                ' num_row + ConstantHashValue(1), which must be greater than num_row.
                clist(ConstantTable2.ConstantHashValue(448)) = gc.MakeTitle(StringTable.GetText(1923986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(307)) = gc.FormatPlain(StringTable.GetText(1922990))
                ' The full-height button is built right after the FormatPlain row at
                ' ConstantHashValue(307) and before LayoutGridB. Any layout state LayoutGridB sets
                ' therefore does not affect it.
                clist(ConstantTable2.ConstantHashValue(48)) = gc.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(1922969), StringTable.GetText(1922944), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB gets clist and gc, plus a leading number that differs between case 0
                ' (4298) and case 1 (4305). The other three arguments are the same in both cases.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4298), clist, gc, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' A second visibility call with arguments different from the first. It comes after
                ' LayoutGridB, so it affects only what is built from here on.
                gc.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                clist(ConstantTable2.ConstantHashValue(278)) = gc.TextHeadingE()
                ' The footers below reuse the title texts in the same order, but pass
                ' ConstantHashValue(219) where the titles passed 211. The 1923986 text gets a
                ' title but no footer.
                gc.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                clist(ConstantTable2.ConstantHashValue(41)) = gc.MakeFooter(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(42)) = gc.MakeFooter(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(43)) = gc.MakeFooter(StringTable.GetText(1923966), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(301)) = gc.MakeFooter(StringTable.GetText(1923918), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(750)) = gc.MakeFooter(StringTable.GetText(1923906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(474)) = gc.MakeFooter(StringTable.GetText(1929485), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(657)) = gc.MakeFooter(StringTable.GetText(1924006), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(121)) = gc.FormatPlain(StringTable.GetText(1921610))
                ' The page is saved a second time, and the margins then keep the first value used
                ' at the footer block but change the second to ConstantHashValue(137) for the six
                ' buttons that follow.
                gc.SavePage()
                gc.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(137))
                ' All six buttons in this block share the ConstantHashValue(7) button kind and the
                ' ConstantHashValue(223) last argument. They differ in label, second text and the
                ' fourth number.
                clist(ConstantTable2.ConstantHashValue(116)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921686), StringTable.GetText(1921834), ConstantTable2.ConstantHashValue(643), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(194)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921874), StringTable.GetText(1921877), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(55)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1931600), StringTable.GetText(1921969), ConstantTable2.ConstantHashValue(4299), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(51)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1931764), StringTable.GetText(1922043), ConstantTable2.ConstantHashValue(4300), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(563)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1929485), StringTable.GetText(1922028), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(658)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1924006), StringTable.GetText(1921994), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                ' RestorePage is followed at once by LayoutColumns, so the remaining buttons are
                ' placed under that column layout and not under the margins set before.
                gc.RestorePage()
                gc.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(137))
                ' These labels repeat several title texts (1916915, 1907229, 1923966, 1923918),
                ' which pairs each button with a title and footer built earlier.
                clist(ConstantTable2.ConstantHashValue(60)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1916915), StringTable.GetText(1916823), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(115)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1907229), StringTable.GetText(1944638), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(57)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1923966), StringTable.GetText(1944609), ConstantTable2.ConstantHashValue(4301), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(58)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1944698), StringTable.GetText(1944682), ConstantTable2.ConstantHashValue(4302), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(59)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1945520), StringTable.GetText(1945596), ConstantTable2.ConstantHashValue(4303), ConstantTable2.ConstantHashValue(223))
                clist(ConstantTable2.ConstantHashValue(54)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1923918), StringTable.GetText(1945590), ConstantTable2.ConstantHashValue(4304), ConstantTable2.ConstantHashValue(223))
                ' Case 0 exits explicitly here. Cases 6 and 7 simply run off the end of their
                ' block, which has the same effect.
                Return

            Case 1
                ' Case 1 builds broadly the same entries as case 0, but its statements are split
                ' into numbered steps run by a state loop. The order in which steps run is
                ' therefore set by the state chain, not by their order in the code.
                sh = StringTable.GetText(1916282)

                ' These locals carry texts from one step to another. They start as Nothing so that
                ' String.Concat gives empty text, instead of reading unset variables, if a step
                ' runs before the step that fills them.
                Dim itemA As String = Nothing
                Dim itemB As String = Nothing
                Dim itemC As String = Nothing
                Dim itemD As String = Nothing
                Dim itemE As String = Nothing
                Dim itemF As String = Nothing
                Dim joined As String = Nothing
                ' The loop's starting value. The first label tested is this value XORed with
                ' ConstantHashValue(61).
                Dim state As Integer = ConstantTable.SelectConstant(169)
                ' Do with no condition and no Exit Do: the only way out is the Return in the -152
                ' step, or an exception. The state chain must therefore reach -152 or the loop
                ' never ends.
                Do
                    ' Each pass XORs the stored state with ConstantHashValue(61) before matching.
                    ' XOR is its own inverse, so for a step to lead to label L, it must store L
                    ' Xor ConstantHashValue(61). For example, after a step stores -23, the next
                    ' label tested is -23 Xor ConstantHashValue(61).
                    state = state Xor ConstantTable2.ConstantHashValue(61)
                    Select Case state
                        ' Step -174 builds the panel header, opens a group and runs LayoutDefault.
                        ' BuildLabelForIndex in step -164 points at this header's slot,
                        ' ConstantHashValue(28).
                        Case -174
                            clist(ConstantTable2.ConstantHashValue(28)) = gc.BuildPanelHeader()
                            gc.BeginGroup()
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), clist, gc)
                            clist(ConstantTable2.ConstantHashValue(11)) = gc.BuildLabelA()
                            clist(ConstantTable2.ConstantHashValue(98)) = gc.BuildLabelC()
                            state = -23
                        ' Step -173 stores 1907641 into itemA for the second list. It must run
                        ' after step -172 has concatenated the first list and before step -170,
                        ' which reads itemA.
                        Case -173
                            clist(ConstantTable2.ConstantHashValue(272)) = gc.FormatPlain(StringTable.GetText(1916803))
                            clist(ConstantTable2.ConstantHashValue(25)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(1916915), StringTable.GetText(1916906), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            clist(ConstantTable2.ConstantHashValue(24)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(1907229), StringTable.GetText(1907213), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            clist(ConstantTable2.ConstantHashValue(273)) = gc.FormatPlain(StringTable.GetText(1907533))
                            itemA = StringTable.GetText(1907641)
                            state = -25
                        ' Step -172 reads itemA, which step -154 sets to 1916409. Step -154 must
                        ' therefore run first, or the list starts with empty text. The joined
                        ' result is read by step -166.
                        Case -172
                            itemC = StringTable.GetText(1916423)
                            itemD = StringTable.GetText(1916616)
                            itemE = StringTable.GetText(1916774)
                            itemF = StringTable.GetText(1916744)
                            Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                            parts(ConstantTable2.ConstantHashValue(0)) = itemA
                            parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(2)) = itemD
                            parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(7)) = itemE
                            parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(8)) = itemF
                            joined = String.Concat(parts)
                            state = -21
                        ' Footers for five of the title texts. The other three footers (1944294,
                        ' 1929485, 1924006) are built in step -158.
                        Case -171
                            clist(ConstantTable2.ConstantHashValue(41)) = gc.MakeFooter(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(42)) = gc.MakeFooter(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(43)) = gc.MakeFooter(StringTable.GetText(1923966), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(301)) = gc.MakeFooter(StringTable.GetText(1923918), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(750)) = gc.MakeFooter(StringTable.GetText(1923906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -45
                        ' Step -170 rebuilds joined from the second-list texts, replacing the
                        ' value step -172 made. Step -166 must therefore already have used the
                        ' first list before this step runs.
                        Case -170
                            itemB = StringTable.GetText(1907618)
                            itemC = StringTable.GetText(1907705)
                            itemD = StringTable.GetText(1907692)
                            Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                            parts(ConstantTable2.ConstantHashValue(0)) = itemA
                            parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(2)) = itemB
                            parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(7)) = itemC
                            parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(8)) = itemD
                            joined = String.Concat(parts)
                            clist(ConstantTable2.ConstantHashValue(518)) = gc.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1907671), StringTable.GetText(1907651) & joined, ConstantTable2.ConstantHashValue(264))
                            state = -44
                        ' Titles for this variant. The 1944294 title in slot
                        ' ConstantHashValue(737) has no counterpart in case 0, and its footer is
                        ' written by step -158.
                        Case -169
                            clist(ConstantTable2.ConstantHashValue(65)) = gc.MakeTitle(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(180)) = gc.MakeTitle(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(120)) = gc.MakeTitle(StringTable.GetText(1923966), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(737)) = gc.MakeTitle(StringTable.GetText(1944294), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(274)) = gc.MakeTitle(StringTable.GetText(1923918), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' The next state is computed, not a literal: the label tested next is
                            ' SeedKey(76) Xor ConstantHashValue(61).
                            state = Support.ValueSource.SeedKey(76)
                        ' Step -168 saves the page and sets the title margins. Steps -169 and -161
                        ' build titles, and they pick up these margins only if they run after this
                        ' step.
                        Case -168
                            clist(ConstantTable2.ConstantHashValue(471)) = gc.FormatDefault()
                            clist(ConstantTable2.ConstantHashValue(27)) = gc.BuildLabelB()
                            clist(ConstantTable2.ConstantHashValue(136)) = gc.TextHeadingC()
                            gc.SavePage()
                            gc.SetMargins(ConstantTable2.ConstantHashValue(674), ConstantTable2.ConstantHashValue(206))
                            state = -26
                        ' Step -167 uses itemA to itemD as set by step -159, plus itemE set here,
                        ' to build the five-text list. Step -159 must therefore come first in the
                        ' chain.
                        Case -167
                            itemE = StringTable.GetText(1918572)
                            Dim parts(ConstantTable2.ConstantHashValue(25) - 1) As String
                            parts(ConstantTable2.ConstantHashValue(0)) = itemA
                            parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(2)) = itemB
                            parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(7)) = itemC
                            parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(8)) = itemD
                            parts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(24)) = itemE
                            joined = String.Concat(parts)
                            clist(ConstantTable2.ConstantHashValue(152)) = gc.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1918618), StringTable.GetText(1907651) & joined, ConstantTable2.ConstantHashValue(264))
                            ' These two use the 1944330 second text where case 0 used 1905781, so
                            ' the variants differ here even though the slot indices match.
                            clist(ConstantTable2.ConstantHashValue(398)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931600), StringTable.GetText(1944330), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            clist(ConstantTable2.ConstantHashValue(520)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931764), StringTable.GetText(1944330), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            state = -42
                        ' Step -166 consumes joined, which must still hold the first list from
                        ' step -172. This is the only place that value is used, so the chain must
                        ' place -172 before -166 and -166 before -170.
                        Case -166
                            clist(ConstantTable2.ConstantHashValue(1)) = gc.FormatCellRange(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(4296), ConstantTable2.ConstantHashValue(3122), gc.JoinItems(joined, StringTable.GetText(1867782)), ConstantTable2.ConstantHashValue(116))
                            clist(ConstantTable2.ConstantHashValue(295)) = gc.FormatPlain(StringTable.GetText(1916862))
                            clist(ConstantTable2.ConstantHashValue(6)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1916845), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4297), ConstantTable2.ConstantHashValue(2867), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(149))
                            clist(ConstantTable2.ConstantHashValue(395)) = gc.FormatPlain(StringTable.GetText(1916823))
                            clist(ConstantTable2.ConstantHashValue(268)) = gc.FormatPlain(StringTable.GetText(1916813))
                            state = -30
                        ' Step -165 ends the first button block, then restores the page and sets
                        ' the column layout. The button at slot ConstantHashValue(60) is built
                        ' before RestorePage here, whereas case 0 built it after.
                        Case -165
                            clist(ConstantTable2.ConstantHashValue(563)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1929485), StringTable.GetText(1922028), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(658)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1924006), StringTable.GetText(1921994), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(60)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1916915), StringTable.GetText(1916823), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            gc.RestorePage()
                            gc.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(137))
                            state = -20
                        ' Step -164 sets the indent, builds the labels and closes the group. Its
                        ' BuildLabelForIndex index matches the header slot filled in step -174.
                        Case -164
                            gc.SetIndent(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                            clist(ConstantTable2.ConstantHashValue(304)) = gc.FormatPlain(StringTable.GetText(1917362))
                            clist(ConstantTable2.ConstantHashValue(3)) = gc.BuildLabelTextBasic(StringTable.GetText(1917421), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            clist(ConstantTable2.ConstantHashValue(30)) = gc.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                            gc.EndGroup()
                            state = -29
                        ' Step -163 builds buttons that case 0 didn't have (slots
                        ' ConstantHashValue(85) and ConstantHashValue(56)). It also uses
                        ' ConstantHashValue(4306) for the ConstantHashValue(57) button where case
                        ' 0 used 4301.
                        Case -163
                            clist(ConstantTable2.ConstantHashValue(115)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1907229), StringTable.GetText(1944638), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(57)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1923966), StringTable.GetText(1944609), ConstantTable2.ConstantHashValue(4306), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(85)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1944548), StringTable.GetText(1944525), ConstantTable2.ConstantHashValue(2666), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(56)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1942834), StringTable.GetText(1942928), ConstantTable2.ConstantHashValue(642), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(58)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1944698), StringTable.GetText(1944682), ConstantTable2.ConstantHashValue(4302), ConstantTable2.ConstantHashValue(223))
                            state = -39
                        ' Step -162 calls LayoutGridB with ConstantHashValue(4305) in place of
                        ' case 0's 4298, then switches visibility and sets footer margins. The
                        ' footer steps rely on those margins being in place before they run.
                        Case -162
                            clist(ConstantTable2.ConstantHashValue(48)) = gc.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(1922969), StringTable.GetText(1922944), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4305), clist, gc, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            gc.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                            clist(ConstantTable2.ConstantHashValue(278)) = gc.TextHeadingE()
                            gc.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                            state = -28
                        ' Step -161 builds the remaining four titles, including the 1923986 title
                        ' at slot ConstantHashValue(448). Like case 0, this relies on the
                        ' reallocated array being longer than num_row.
                        Case -161
                            clist(ConstantTable2.ConstantHashValue(299)) = gc.MakeTitle(StringTable.GetText(1923906), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(472)) = gc.MakeTitle(StringTable.GetText(1929485), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(72)) = gc.MakeTitle(StringTable.GetText(1924006), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(448)) = gc.MakeTitle(StringTable.GetText(1923986), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(307)) = gc.FormatPlain(StringTable.GetText(1922990))
                            state = -17
                        ' Step -160 builds the entries that follow the group opened in step -156.
                        Case -160
                            clist(ConstantTable2.ConstantHashValue(297)) = gc.FormatPlain(StringTable.GetText(1917166))
                            clist(ConstantTable2.ConstantHashValue(329)) = gc.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                            clist(ConstantTable2.ConstantHashValue(15)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(1917125), StringTable.GetText(1917216), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2885))
                            clist(ConstantTable2.ConstantHashValue(7)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(1917184), StringTable.GetText(1917269), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2213))
                            clist(ConstantTable2.ConstantHashValue(16)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(1917271), StringTable.GetText(1917269), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2213))
                            state = -19
                        ' Step -159 finishes the range buttons and loads four of the five texts
                        ' for the third list that step -167 concatenates.
                        Case -159
                            clist(ConstantTable2.ConstantHashValue(71)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(1929552), StringTable.GetText(1929656), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            itemA = StringTable.GetText(1918149)
                            itemB = StringTable.GetText(1918210)
                            itemC = StringTable.GetText(1918434)
                            itemD = StringTable.GetText(1918589)
                            state = -24
                        ' Step -158 builds the 1944294 footer matching the extra title from step
                        ' -169, then saves the page before the second button block.
                        Case -158
                            clist(ConstantTable2.ConstantHashValue(738)) = gc.MakeFooter(StringTable.GetText(1944294), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(474)) = gc.MakeFooter(StringTable.GetText(1929485), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(657)) = gc.MakeFooter(StringTable.GetText(1924006), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(121)) = gc.FormatPlain(StringTable.GetText(1921610))
                            gc.SavePage()
                            state = -46
                        ' Step -157 sets the margins for the first button block. Its four buttons
                        ' match case 0's first four in arguments.
                        Case -157
                            gc.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(137))
                            clist(ConstantTable2.ConstantHashValue(116)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921686), StringTable.GetText(1921834), ConstantTable2.ConstantHashValue(643), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(194)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921874), StringTable.GetText(1921877), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(55)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1931600), StringTable.GetText(1921969), ConstantTable2.ConstantHashValue(4299), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(51)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1931764), StringTable.GetText(1922043), ConstantTable2.ConstantHashValue(4300), ConstantTable2.ConstantHashValue(223))
                            state = -22
                        ' Step -156 builds the full-size button with second text 1942212, then
                        ' opens a group containing two new range buttons. Case 0 had no entries at
                        ' slots ConstantHashValue(298), ConstantHashValue(287) or
                        ' ConstantHashValue(296).
                        Case -156
                            clist(ConstantTable2.ConstantHashValue(654)) = gc.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1917170), StringTable.GetText(1942212), ConstantTable2.ConstantHashValue(420))
                            gc.BeginGroup()
                            clist(ConstantTable2.ConstantHashValue(298)) = gc.FormatPlain(StringTable.GetText(1949604))
                            clist(ConstantTable2.ConstantHashValue(287)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetText(1949694), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(463), ConstantTable2.ConstantHashValue(2887))
                            clist(ConstantTable2.ConstantHashValue(296)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetText(1947679), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(463), ConstantTable2.ConstantHashValue(2887))
                            state = -47
                        ' Step -155 builds five range buttons with the 1944330 second text (and
                        ' 1947967 for the last one) where case 0 used other ids.
                        Case -155
                            clist(ConstantTable2.ConstantHashValue(8)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1905718), StringTable.GetText(1944330), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            clist(ConstantTable2.ConstantHashValue(13)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931600), StringTable.GetText(1944330), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            clist(ConstantTable2.ConstantHashValue(14)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(1931764), StringTable.GetText(1944330), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            clist(ConstantTable2.ConstantHashValue(17)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(1929485), StringTable.GetText(1929598), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            clist(ConstantTable2.ConstantHashValue(519)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetText(1929590), StringTable.GetText(1947967), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            state = -48
                        ' Step -154 reallocates clist. Anything written to clist by steps that ran
                        ' before it is discarded. The chain must reach this step before any step
                        ' that fills a slot, and itemA must be set here before step -172 reads it.
                        Case -154
                            num_row = ConstantTable2.ConstantHashValue(448)
                            ReDim clist(num_row + ConstantTable2.ConstantHashValue(1) - 1)
                            gc.SetPageVisibility(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            itemA = StringTable.GetText(1916409)
                            itemB = StringTable.GetText(1916362)
                            state = -27
                        ' Step -153 builds the 1947994 plain row and a range button labelled
                        ' 1942212, then closes the group. Step -156 reopens a group after its
                        ' full-size button.
                        Case -153
                            clist(ConstantTable2.ConstantHashValue(521)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetText(1929485), StringTable.GetText(1929598), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            clist(ConstantTable2.ConstantHashValue(522)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetText(1929552), StringTable.GetText(1929656), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            clist(ConstantTable2.ConstantHashValue(282)) = gc.FormatPlain(StringTable.GetText(1947994))
                            clist(ConstantTable2.ConstantHashValue(2)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetText(1942212), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(2878))
                            gc.EndGroup()
                            state = -43
                        ' Step -152 builds the last two buttons and is the only exit from this
                        ' loop.
                        Case -152
                            clist(ConstantTable2.ConstantHashValue(59)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1945520), StringTable.GetText(1945596), ConstantTable2.ConstantHashValue(4303), ConstantTable2.ConstantHashValue(223))
                            clist(ConstantTable2.ConstantHashValue(54)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1923918), StringTable.GetText(1945590), ConstantTable2.ConstantHashValue(4304), ConstantTable2.ConstantHashValue(223))
                            Return
                        ' A state that matches no label reseeds from the starting value. The chain
                        ' then restarts from its first step instead of stopping. Repeated steps
                        ' rewrite slots and repeat calls on gc, and if step -154 runs again it
                        ' clears clist.
                        Case Else
                            state = ConstantTable.SelectConstant(169)
                    End Select
                Loop

            Case 2
                ' Case 2 is a different panel from cases 0 and 1. It uses its own slot indices,
                ' the InitPage setup, page backups, and margin and column values computed in local
                ' variables.
                sh = StringTable.GetText(1916282)

                ' optionA to optionC feed the first cell list. choiceA to choiceF feed the typed
                ' button in step -164. They start as Nothing so an early read gives empty text.
                Dim optionA As String = Nothing
                Dim optionB As String = Nothing
                Dim optionC As String = Nothing
                Dim choiceA As String = Nothing
                Dim choiceB As String = Nothing
                Dim choiceC As String = Nothing
                Dim choiceD As String = Nothing
                Dim choiceE As String = Nothing
                Dim choiceF As String = Nothing
                Dim joinedOptions As String = Nothing
                ' Only Tint6 and Tint5 are assigned, in step -169, before metrics is passed to
                ' LayoutPanelC.
                Dim metrics As PanelLayoutHelper.StyleMetrics
                ' The margins and column sizes start at zero. Steps -174, -170, -167, -161, -160
                ' and -159 read them. Until step -166 (and, for marginTop, step -169) has run,
                ' those reads pass zero.
                Dim marginTop As Integer = 0
                Dim marginAlt As Integer = 0
                Dim marginLeft As Integer = 0
                Dim columnA As Integer = 0
                Dim columnB As Integer = 0
                Dim columnC As Integer = 0
                Dim columnD As Integer = 0
                ' The first label tested is SeedKey(80) Xor ConstantHashValue(49).
                Dim state As Integer = Support.ValueSource.SeedKey(80)
                Do
                    ' This loop XORs with ConstantHashValue(49), not case 1's
                    ' ConstantHashValue(61). A literal stored by a step here leads to label
                    ' literal Xor ConstantHashValue(49); for example, -2 leads to -2 Xor
                    ' ConstantHashValue(49).
                    state = state Xor ConstantTable2.ConstantHashValue(49)
                    Select Case state
                        ' Step -177 needs optionA to optionC from step -172. The array, with upper
                        ' bound ConstantHashValue(15) - 1, holds three option texts with the
                        ' 1916860 text between them. The order in the result follows the slot
                        ' index values.
                        Case -177
                            Dim parts(ConstantTable2.ConstantHashValue(15) - 1) As String
                            parts(ConstantTable2.ConstantHashValue(0)) = optionB
                            parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(2)) = optionA
                            parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetText(1916860)
                            parts(ConstantTable2.ConstantHashValue(7)) = optionC
                            joinedOptions = String.Concat(parts)
                            ' JoinItems gets an empty string as its second argument here, whereas
                            ' cases 0, 6 and 7 pass the 1867782 text.
                            clist(ConstantTable2.ConstantHashValue(1)) = gc.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4307), gc.JoinItems(joinedOptions, ""), ConstantTable2.ConstantHashValue(137))
                            ' The two spin entries differ in text and in the third number (161 vs
                            ' 68). The other three numbers are shared.
                            clist(ConstantTable2.ConstantHashValue(147)) = gc.BuildSpinText(StringTable.GetText(1948099), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            clist(ConstantTable2.ConstantHashValue(110)) = gc.BuildSpinText(StringTable.GetText(1948185), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            clist(ConstantTable2.ConstantHashValue(137)) = gc.FormatPlain(StringTable.GetText(1948257))
                            clist(ConstantTable2.ConstantHashValue(6)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1916845), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(910), ConstantTable2.ConstantHashValue(2892), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(338))
                            state = -2
                        ' Step -176 builds the header at slot ConstantHashValue(109) and opens a
                        ' group. Step -173 labels that same slot index.
                        Case -176
                            clist(ConstantTable2.ConstantHashValue(109)) = gc.BuildPanelHeader()
                            gc.BeginGroup()
                            clist(ConstantTable2.ConstantHashValue(11)) = gc.BuildLabelA()
                            clist(ConstantTable2.ConstantHashValue(199)) = gc.BuildLabelC()
                            clist(ConstantTable2.ConstantHashValue(158)) = gc.FormatDefault()
                            clist(ConstantTable2.ConstantHashValue(27)) = gc.BuildLabelB()
                            state = -6
                        ' Step -175 saves the page and sets the margins before its three titles.
                        ' The third title passes ConstantHashValue(1) where the others pass
                        ' ConstantHashValue(15).
                        Case -175
                            clist(ConstantTable2.ConstantHashValue(336)) = gc.TextHeadingC()
                            gc.SavePage()
                            gc.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                            clist(ConstantTable2.ConstantHashValue(34)) = gc.MakeTitle(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(35)) = gc.MakeTitle(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(36)) = gc.MakeTitle(StringTable.GetText(1948236), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -56
                        ' Step -174 restores the page and lays out columns from columnD, columnB
                        ' and marginTop. These are zero unless steps -166 and -169 ran first.
                        Case -174
                            clist(ConstantTable2.ConstantHashValue(47)) = gc.MakeFooter(StringTable.GetText(1936112), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            gc.RestorePage()
                            gc.LayoutColumns(columnD, columnB, marginTop)
                            clist(ConstantTable2.ConstantHashValue(524)) = gc.MakeFooter(StringTable.GetText(1940667), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(46)) = gc.MakeFooter(StringTable.GetText(1940784), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(44)) = gc.MakeFooter(StringTable.GetText(1941300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -54
                        ' Step -173 builds a range button, applies the indent, builds the labels
                        ' and closes the group begun in step -176.
                        Case -173
                            clist(ConstantTable2.ConstantHashValue(213)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(816), _RangeType), StringTable.GetText(1941499), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(927), ConstantTable2.ConstantHashValue(2477))
                            gc.SetIndent(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                            clist(ConstantTable2.ConstantHashValue(335)) = gc.FormatPlain(StringTable.GetText(1917362))
                            clist(ConstantTable2.ConstantHashValue(3)) = gc.BuildLabelTextBasic(StringTable.GetText(1917421), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            clist(ConstantTable2.ConstantHashValue(30)) = gc.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                            gc.EndGroup()
                            state = -5
                        ' Step -172 reallocates clist to num_row + ConstantHashValue(1) entries
                        ' and initializes the page. Any earlier clist writes are lost, so this
                        ' must be the first step in the chain that fills a slot.
                        Case -172
                            num_row = ConstantTable2.ConstantHashValue(158)
                            ReDim clist(num_row + ConstantTable2.ConstantHashValue(1) - 1)
                            gc.InitPage(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                            optionA = StringTable.GetText(1939820)
                            optionB = StringTable.GetText(1940085)
                            optionC = StringTable.GetText(1940061)
                            state = -28
                        ' Step -171 builds the plain rows and range buttons of the opening
                        ' section.
                        Case -171
                            clist(ConstantTable2.ConstantHashValue(328)) = gc.FormatPlain(StringTable.GetText(1916813))
                            clist(ConstantTable2.ConstantHashValue(138)) = gc.FormatPlain(StringTable.GetText(1916803))
                            clist(ConstantTable2.ConstantHashValue(25)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(1916915), StringTable.GetText(1916906), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            clist(ConstantTable2.ConstantHashValue(24)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(1907229), StringTable.GetText(1907213), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            clist(ConstantTable2.ConstantHashValue(329)) = gc.FormatPlain(StringTable.GetText(1907533))
                            clist(ConstantTable2.ConstantHashValue(4)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetText(1961858), StringTable.GetText(1944330), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(2453))
                            state = -13
                        ' Step -170 builds three buttons, then restores the page and lays out
                        ' columns with marginAlt before the fourth button.
                        Case -170
                            clist(ConstantTable2.ConstantHashValue(116)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1960330), StringTable.GetText(1960460), ConstantTable2.ConstantHashValue(934), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(117)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1960786), StringTable.GetText(1959018), ConstantTable2.ConstantHashValue(937), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(1146)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1959207), StringTable.GetText(1959885), ConstantTable2.ConstantHashValue(1698), ConstantTable2.ConstantHashValue(342))
                            gc.RestorePage()
                            gc.LayoutColumns(columnD, columnB, marginAlt)
                            clist(ConstantTable2.ConstantHashValue(236)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1957998), StringTable.GetText(1951884), ConstantTable2.ConstantHashValue(936), ConstantTable2.ConstantHashValue(342))
                            state = -11
                        ' Step -169 passes metrics with its two tints to LayoutPanelC, sets column
                        ' widths, and only then gives marginTop its value. Steps that read
                        ' marginTop need to come after this one.
                        Case -169
                            clist(ConstantTable2.ConstantHashValue(48)) = gc.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(1922969), StringTable.GetText(1922944), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            metrics.Tint6 = ConstantTable2.ConstantHashValue(204)
                            metrics.Tint5 = ConstantTable2.ConstantHashValue(18)
                            PanelLayoutHelper.LayoutPanelC(ConstantTable2.ConstantHashValue(647), metrics, clist, gc, ConstantTable2.ConstantHashValue(158))
                            gc.SetColumnWidths(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
                            marginTop = ConstantTable2.ConstantHashValue(206)
                            state = -15
                        ' Step -168 builds range buttons with raw-text rows between them.
                        ' FormatRaw and FormatPlain are separate builders, so the two kinds of row
                        ' are not interchangeable.
                        Case -168
                            clist(ConstantTable2.ConstantHashValue(82)) = gc.FormatRaw(StringTable.GetText(1952286))
                            clist(ConstantTable2.ConstantHashValue(7)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(687), _RangeType), StringTable.GetText(1955482), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2454))
                            clist(ConstantTable2.ConstantHashValue(16)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(505), _RangeType), StringTable.GetText(1955659), StringTable.GetText(1917269), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(506))
                            clist(ConstantTable2.ConstantHashValue(303)) = gc.FormatPlain(StringTable.GetText(1953864))
                            clist(ConstantTable2.ConstantHashValue(121)) = gc.FormatRaw(StringTable.GetText(1953863))
                            clist(ConstantTable2.ConstantHashValue(65)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(214), _RangeType), StringTable.GetText(1954283), StringTable.GetText(1954329), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2871))
                            state = -49
                        ' Step -167 restores the page and lays out columns from columnA, columnC
                        ' and marginAlt, all of which step -166 sets.
                        Case -167
                            gc.RestorePage()
                            gc.LayoutColumns(columnA, columnC, marginAlt)
                            clist(ConstantTable2.ConstantHashValue(59)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1954308), StringTable.GetText(1981450), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(54)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1941300), StringTable.GetText(1981607), ConstantTable2.ConstantHashValue(933), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(238)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1940667), StringTable.GetText(1981586), ConstantTable2.ConstantHashValue(2480), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(60)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1981577), StringTable.GetText(1981571), ConstantTable2.ConstantHashValue(935), ConstantTable2.ConstantHashValue(342))
                            state = -3
                        ' Step -166 sets the margin and column values that later steps pass to
                        ' SetMargins and LayoutColumns. Until it runs, those values are zero.
                        Case -166
                            marginAlt = ConstantTable2.ConstantHashValue(339)
                            marginLeft = ConstantTable2.ConstantHashValue(90)
                            columnB = ConstantTable2.ConstantHashValue(89)
                            columnC = ConstantTable2.ConstantHashValue(118)
                            columnA = ConstantTable2.ConstantHashValue(507)
                            columnD = ConstantTable2.ConstantHashValue(691)
                            state = -12
                        ' Step -165 pairs each range button with a typed button that reuses its
                        ' label text (1981692, 1979112). Both are stored in separate slots.
                        Case -165
                            clist(ConstantTable2.ConstantHashValue(9)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetText(1981692), StringTable.GetText(1981648), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2748))
                            clist(ConstantTable2.ConstantHashValue(19)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1981692), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2460), ConstantTable2.ConstantHashValue(2688), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(137))
                            clist(ConstantTable2.ConstantHashValue(112)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(309), _RangeType), StringTable.GetText(1978953), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2749))
                            clist(ConstantTable2.ConstantHashValue(10)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(309), _RangeType), StringTable.GetText(1979112), StringTable.GetText(1979308), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2750))
                            clist(ConstantTable2.ConstantHashValue(21)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1979112), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2467), ConstantTable2.ConstantHashValue(2690), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(137))
                            clist(ConstantTable2.ConstantHashValue(2)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(1969188), StringTable.GetText(1969371), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2756))
                            state = -10
                        ' Step -164 combines choiceA to choiceC from step -156 with choiceD to
                        ' choiceF set here. Unlike the other lists in this method, no 1916860
                        ' separator goes between the items. With step -156 not yet run, the first
                        ' three items contribute empty text.
                        Case -164
                            choiceD = StringTable.GetText(1969464)
                            choiceE = StringTable.GetText(1970233)
                            choiceF = StringTable.GetText(1970274)
                            Dim parts(ConstantTable2.ConstantHashValue(8) - 1) As String
                            parts(ConstantTable2.ConstantHashValue(0)) = choiceA
                            parts(ConstantTable2.ConstantHashValue(1)) = choiceB
                            parts(ConstantTable2.ConstantHashValue(2)) = choiceC
                            parts(ConstantTable2.ConstantHashValue(12)) = choiceD
                            parts(ConstantTable2.ConstantHashValue(7)) = choiceE
                            parts(ConstantTable2.ConstantHashValue(15)) = choiceF
                            joinedOptions = gc.JoinItems(String.Concat(parts), "")
                            ' The typed button is the only entry that takes the joined choices,
                            ' passed as its sixth argument.
                            clist(ConstantTable2.ConstantHashValue(8)) = gc.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1970329), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2687), ConstantTable2.ConstantHashValue(4308), joinedOptions, ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(107)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetText(1970319), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(4309))
                            state = -16
                        ' Step -163 repeats the range-button-then-typed-button pairing, then adds
                        ' a height button and a raw row.
                        Case -163
                            clist(ConstantTable2.ConstantHashValue(12)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(1970375), StringTable.GetText(1991784), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2755))
                            clist(ConstantTable2.ConstantHashValue(22)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1970375), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2471), ConstantTable2.ConstantHashValue(1910), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(137))
                            clist(ConstantTable2.ConstantHashValue(113)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(499), _RangeType), StringTable.GetText(1991062), StringTable.GetText(1969371), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(2693))
                            clist(ConstantTable2.ConstantHashValue(20)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1991062), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2474), ConstantTable2.ConstantHashValue(2694), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(137))
                            clist(ConstantTable2.ConstantHashValue(108)) = gc.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1991391), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2476), ConstantTable2.ConstantHashValue(137))
                            clist(ConstantTable2.ConstantHashValue(631)) = gc.FormatRaw(StringTable.GetText(1991523))
                            state = -8
                        ' Step -162 builds five buttons, then calls RestoreBackup. This case calls
                        ' BackupPage three times (steps -160, -157, -155) and RestoreBackup three
                        ' times (steps -162, -159, -158).
                        Case -162
                            clist(ConstantTable2.ConstantHashValue(57)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1991573), StringTable.GetText(1991618), ConstantTable2.ConstantHashValue(939), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(56)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1997869), StringTable.GetText(1997849), ConstantTable2.ConstantHashValue(938), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(233)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1997938), StringTable.GetText(1997913), ConstantTable2.ConstantHashValue(2481), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(262)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1997906), StringTable.GetText(1998010), ConstantTable2.ConstantHashValue(2484), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(526)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1998003), StringTable.GetText(1997446), ConstantTable2.ConstantHashValue(2485), ConstantTable2.ConstantHashValue(342))
                            gc.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            state = -51
                        ' Step -161 saves the page and sets margins from marginLeft and marginTop
                        ' before its three footers.
                        Case -161
                            clist(ConstantTable2.ConstantHashValue(64)) = gc.TextHeadingE()
                            gc.SavePage()
                            gc.SetMargins(marginLeft, marginTop)
                            clist(ConstantTable2.ConstantHashValue(45)) = gc.MakeFooter(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(340)) = gc.MakeFooter(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(220)) = gc.MakeFooter(StringTable.GetText(1948236), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -53
                        ' Step -160 builds a footer, backs up and restores the page, then lays out
                        ' columns with a shifted split.
                        Case -160
                            clist(ConstantTable2.ConstantHashValue(98)) = gc.MakeFooter(StringTable.GetText(1997778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            gc.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            gc.RestorePage()
                            ' Subtracting ConstantHashValue(65) from the first column and adding
                            ' it to the second keeps their sum fixed: (columnA - d) + (columnC +
                            ' d) = columnA + columnC. Width moves from one column to the other
                            ' without changing the total.
                            gc.LayoutColumns(columnA - ConstantTable2.ConstantHashValue(65), columnC + ConstantTable2.ConstantHashValue(65), marginTop)
                            clist(ConstantTable2.ConstantHashValue(209)) = gc.MakeFooter(StringTable.GetText(1995777), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(212)) = gc.MakeFooter(StringTable.GetText(1995874), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -7
                        ' Step -159 restores the backup, saves the page and switches to the
                        ' marginAlt margins for its two buttons.
                        Case -159
                            gc.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            clist(ConstantTable2.ConstantHashValue(339)) = gc.FormatPlain(StringTable.GetText(1995976))
                            gc.SavePage()
                            gc.SetMargins(marginLeft, marginAlt)
                            clist(ConstantTable2.ConstantHashValue(85)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1986233), StringTable.GetText(1986221), ConstantTable2.ConstantHashValue(1460), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(51)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1916915), StringTable.GetText(1916823), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
                            state = -50
                        ' Step -158 builds four titles, restores the backup and builds the 1922990
                        ' row.
                        Case -158
                            clist(ConstantTable2.ConstantHashValue(190)) = gc.MakeTitle(StringTable.GetText(1936112), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(309)) = gc.MakeTitle(StringTable.GetText(1997778), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(38)) = gc.MakeTitle(StringTable.GetText(1940667), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(523)) = gc.MakeTitle(StringTable.GetText(1997938), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            gc.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            clist(ConstantTable2.ConstantHashValue(81)) = gc.FormatPlain(StringTable.GetText(1922990))
                            ' The next state is computed: the label tested next is
                            ' GetCaseValue(87) Xor ConstantHashValue(49).
                            state = TrialBoundsThree.GetCaseValue(87)
                        ' Step -157 lays out columns from fixed table values rather than the local
                        ' column variables, so it doesn't depend on step -166 having run.
                        Case -157
                            clist(ConstantTable2.ConstantHashValue(40)) = gc.MakeTitle(StringTable.GetText(1995777), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            clist(ConstantTable2.ConstantHashValue(37)) = gc.MakeTitle(StringTable.GetText(1941300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            gc.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            gc.RestorePage()
                            gc.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                            clist(ConstantTable2.ConstantHashValue(39)) = gc.MakeTitle(StringTable.GetText(1995874), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -55
                        ' Step -156 builds a range button, a raw row and a tool button, then sets
                        ' choiceA to choiceC for step -164.
                        Case -156
                            clist(ConstantTable2.ConstantHashValue(41)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(214), _RangeType), StringTable.GetText(1984940), StringTable.GetText(1983195), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2891))
                            clist(ConstantTable2.ConstantHashValue(338)) = gc.FormatRaw(StringTable.GetText(2000201))
                            clist(ConstantTable2.ConstantHashValue(674)) = gc.BuildToolButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ToolButton), ConstantTable2.ConstantHashValue(494))
                            choiceA = StringTable.GetText(2026082)
                            choiceB = StringTable.GetText(2026053)
                            choiceC = StringTable.GetText(2026137)
                            state = -9
                        ' Step -155 builds five buttons and backs up the page.
                        Case -155
                            clist(ConstantTable2.ConstantHashValue(55)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1907229), StringTable.GetText(1944638), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(115)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921874), StringTable.GetText(1921877), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(261)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1948236), StringTable.GetText(2026367), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(58)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2026440), StringTable.GetText(2024475), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
                            clist(ConstantTable2.ConstantHashValue(525)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2024613), StringTable.GetText(2024679), ConstantTable2.ConstantHashValue(4310), ConstantTable2.ConstantHashValue(342))
                            gc.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            state = -14
                        ' Step -154 is the only exit from this loop.
                        Case -154
                            Return
                        ' Unmatched states reseed from SeedKey(80), restarting the chain rather
                        ' than ending it.
                        Case Else
                            state = Support.ValueSource.SeedKey(80)
                    End Select
                Loop

            Case 6
                ' Case 6 runs straight through with no state loop. Its entries use the same slot
                ' layout as case 2 for many positions (header at ConstantHashValue(109), rows at
                ' ConstantHashValue(158)).
                sh = StringTable.GetText(1916282)
                num_row = ConstantTable2.ConstantHashValue(158)
                ' The array length is num_row + ConstantHashValue(1), with num_row set to
                ' ConstantHashValue(158). Slot ConstantHashValue(158) is filled later by
                ' FormatDefault and lies inside the array only because the length exceeds num_row.
                ReDim clist(num_row + ConstantTable2.ConstantHashValue(1) - 1)
                gc.InitPage(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                Dim itemName As String
                Dim itemList As String
                itemName = StringTable.GetText(2024764)
                ' The list is two texts with the 1916860 text between them: the 2024720 text, then
                ' the separator, then itemName. & concatenates left to right, so the order is
                ' fixed by this expression.
                itemList = StringTable.GetText(2024720) & StringTable.GetText(1916860) & itemName
                clist(ConstantTable2.ConstantHashValue(1)) = gc.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4307), gc.JoinItems(itemList, StringTable.GetText(1867782)), ConstantTable2.ConstantHashValue(137))
                ' Three spin entries. The third passes ConstantHashValue(1525) where the first two
                ' pass ConstantHashValue(125).
                clist(ConstantTable2.ConstantHashValue(147)) = gc.BuildSpinText(StringTable.GetText(2029571), ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                clist(ConstantTable2.ConstantHashValue(110)) = gc.BuildSpinText(StringTable.GetText(2029667), ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                clist(ConstantTable2.ConstantHashValue(213)) = gc.BuildSpinText(StringTable.GetText(2029663), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                clist(ConstantTable2.ConstantHashValue(137)) = gc.FormatPlain(StringTable.GetText(1948257))
                clist(ConstantTable2.ConstantHashValue(6)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1916845), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(910), ConstantTable2.ConstantHashValue(3014), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(338))
                clist(ConstantTable2.ConstantHashValue(328)) = gc.FormatPlain(StringTable.GetText(1916813))
                clist(ConstantTable2.ConstantHashValue(138)) = gc.FormatPlain(StringTable.GetText(1916803))
                clist(ConstantTable2.ConstantHashValue(25)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(1916915), StringTable.GetText(2029789), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                clist(ConstantTable2.ConstantHashValue(24)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(1907229), StringTable.GetText(1907213), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                clist(ConstantTable2.ConstantHashValue(329)) = gc.FormatPlain(StringTable.GetText(1907533))
                ' This range button uses the 2030194 second text, while case 7 uses 2033311 at the
                ' same slot. Otherwise the two calls are the same.
                clist(ConstantTable2.ConstantHashValue(4)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(11), _RangeType), StringTable.GetText(1961858), StringTable.GetText(2030194), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3013))
                clist(ConstantTable2.ConstantHashValue(303)) = gc.FormatPlain(StringTable.GetText(1953864))
                clist(ConstantTable2.ConstantHashValue(121)) = gc.FormatRaw(StringTable.GetText(2030351))
                clist(ConstantTable2.ConstantHashValue(65)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2028575), StringTable.GetText(2028738), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2890))
                clist(ConstantTable2.ConstantHashValue(41)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2029024), StringTable.GetText(2028992), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2889))
                clist(ConstantTable2.ConstantHashValue(338)) = gc.FormatRaw(StringTable.GetText(2029235))
                clist(ConstantTable2.ConstantHashValue(107)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(91), _RangeType), StringTable.GetText(2029321), StringTable.GetText(2042934), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3002))
                clist(ConstantTable2.ConstantHashValue(631)) = gc.FormatRaw(StringTable.GetText(2043158))
                clist(ConstantTable2.ConstantHashValue(9)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2043207), StringTable.GetText(1917180), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(3007))
                clist(ConstantTable2.ConstantHashValue(112)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2043307), StringTable.GetText(2043298), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2265))
                ' SetIndent applies to the label rows built before the EndGroup below.
                gc.SetIndent(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                clist(ConstantTable2.ConstantHashValue(335)) = gc.FormatPlain(StringTable.GetText(1917362))
                clist(ConstantTable2.ConstantHashValue(3)) = gc.BuildLabelTextBasic(StringTable.GetText(1917421), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label's index matches the slot that receives the panel header two lines
                ' below, tying the label to that header.
                clist(ConstantTable2.ConstantHashValue(30)) = gc.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                gc.EndGroup()
                clist(ConstantTable2.ConstantHashValue(109)) = gc.BuildPanelHeader()
                gc.BeginGroup()
                ' LayoutDefault gets ConstantHashValue(0) here and in case 7, but
                ' ConstantHashValue(1) in cases 0 and 1.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), clist, gc)
                clist(ConstantTable2.ConstantHashValue(11)) = gc.BuildLabelA()
                clist(ConstantTable2.ConstantHashValue(46)) = gc.BuildLabelC()
                clist(ConstantTable2.ConstantHashValue(158)) = gc.FormatDefault()
                clist(ConstantTable2.ConstantHashValue(27)) = gc.BuildLabelB()
                clist(ConstantTable2.ConstantHashValue(336)) = gc.TextHeadingC()
                gc.SavePage()
                ' The page is saved before these margins, and the seven titles below are built
                ' under them.
                gc.SetMargins(ConstantTable2.ConstantHashValue(204), ConstantTable2.ConstantHashValue(206))
                ' Case 6 titles pass ConstantHashValue(7) as the second argument, while case 7
                ' titles pass ConstantHashValue(15).
                clist(ConstantTable2.ConstantHashValue(34)) = gc.MakeTitle(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(35)) = gc.MakeTitle(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(36)) = gc.MakeTitle(StringTable.GetText(2043557), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(40)) = gc.MakeTitle(StringTable.GetText(2043650), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(37)) = gc.MakeTitle(StringTable.GetText(2029321), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(39)) = gc.MakeTitle(StringTable.GetText(2043207), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(190)) = gc.MakeTitle(StringTable.GetText(2043307), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(81)) = gc.FormatPlain(StringTable.GetText(1922990))
                clist(ConstantTable2.ConstantHashValue(48)) = gc.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(1922969), StringTable.GetText(1922944), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives clist and gc. Its leading number, ConstantHashValue(4311),
                ' is where case 6 and case 7 (4318) differ.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4311), clist, gc, ConstantTable2.ConstantHashValue(85))
                gc.SetColumnWidths(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
                ' sl and ry are the two second arguments for SetMargins, and am the shared first
                ' argument. Footers use (am, sl) and the buttons use (am, ry).
                Dim sl As Integer
                Dim ry As Integer
                Dim am As Integer
                sl = ConstantTable2.ConstantHashValue(206)
                ry = ConstantTable2.ConstantHashValue(339)
                am = ConstantTable2.ConstantHashValue(249)
                clist(ConstantTable2.ConstantHashValue(64)) = gc.TextHeadingE()
                ' Footer margins. The seven footers reuse the seven title texts in the same order.
                gc.SetMargins(am, sl)
                clist(ConstantTable2.ConstantHashValue(98)) = gc.MakeFooter(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(45)) = gc.MakeFooter(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(340)) = gc.MakeFooter(StringTable.GetText(2043557), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(220)) = gc.MakeFooter(StringTable.GetText(2043650), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(209)) = gc.MakeFooter(StringTable.GetText(2029321), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(212)) = gc.MakeFooter(StringTable.GetText(2043207), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(47)) = gc.MakeFooter(StringTable.GetText(2043307), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(339)) = gc.FormatPlain(StringTable.GetText(2042488))
                ' Only the second margin changes, from sl to ry, before the button block.
                gc.SetMargins(am, ry)
                ' Every button here shares the ConstantHashValue(7) kind and the
                ' ConstantHashValue(342) last number. Several labels repeat title texts, pairing
                ' each button with its title and footer.
                clist(ConstantTable2.ConstantHashValue(85)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1986233), StringTable.GetText(2042590), ConstantTable2.ConstantHashValue(4312), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(57)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1916915), StringTable.GetText(1916823), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(56)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1907229), StringTable.GetText(1944638), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(58)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921874), StringTable.GetText(1921877), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(59)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2046208), StringTable.GetText(2046364), ConstantTable2.ConstantHashValue(4313), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(115)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2046615), StringTable.GetText(2043908), ConstantTable2.ConstantHashValue(4314), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(54)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2029321), StringTable.GetText(2029235), ConstantTable2.ConstantHashValue(4315), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(55)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2043207), StringTable.GetText(2044744), ConstantTable2.ConstantHashValue(4316), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(51)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2043307), StringTable.GetText(2044878), ConstantTable2.ConstantHashValue(4317), ConstantTable2.ConstantHashValue(342))

            Case 7
                ' Case 7 follows case 6 statement for statement, with different text ids. It has
                ' fewer range buttons, five titles instead of seven, five footers and seven
                ' buttons. Its LayoutPanel number is ConstantHashValue(4318).
                sh = StringTable.GetText(1916282)
                num_row = ConstantTable2.ConstantHashValue(158)
                ReDim clist(num_row + ConstantTable2.ConstantHashValue(1) - 1)
                ' InitPage gets ConstantHashValue(507) here, while case 6 passes
                ' ConstantHashValue(116). The other arguments match.
                gc.InitPage(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                Dim itemName As String
                Dim itemList As String
                itemName = StringTable.GetText(2024764)
                itemList = StringTable.GetText(2024720) & StringTable.GetText(1916860) & itemName
                clist(ConstantTable2.ConstantHashValue(1)) = gc.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4307), gc.JoinItems(itemList, StringTable.GetText(1867782)), ConstantTable2.ConstantHashValue(137))
                clist(ConstantTable2.ConstantHashValue(147)) = gc.BuildSpinText(StringTable.GetText(2029571), ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                clist(ConstantTable2.ConstantHashValue(110)) = gc.BuildSpinText(StringTable.GetText(2029667), ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                clist(ConstantTable2.ConstantHashValue(213)) = gc.BuildSpinText(StringTable.GetText(2029663), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                clist(ConstantTable2.ConstantHashValue(137)) = gc.FormatPlain(StringTable.GetText(1948257))
                clist(ConstantTable2.ConstantHashValue(6)) = gc.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(1916845), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(910), ConstantTable2.ConstantHashValue(3014), StringTable.GetText(1867782), ConstantTable2.ConstantHashValue(338))
                clist(ConstantTable2.ConstantHashValue(328)) = gc.FormatPlain(StringTable.GetText(1916813))
                clist(ConstantTable2.ConstantHashValue(138)) = gc.FormatPlain(StringTable.GetText(1916803))
                clist(ConstantTable2.ConstantHashValue(25)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(1916915), StringTable.GetText(2029789), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                clist(ConstantTable2.ConstantHashValue(24)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(1907229), StringTable.GetText(1907213), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                clist(ConstantTable2.ConstantHashValue(329)) = gc.FormatPlain(StringTable.GetText(1907533))
                clist(ConstantTable2.ConstantHashValue(4)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(11), _RangeType), StringTable.GetText(1961858), StringTable.GetText(2033311), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(3013))
                ' This range button has no counterpart at slot ConstantHashValue(41) in case 6,
                ' which stores a different range button there.
                clist(ConstantTable2.ConstantHashValue(41)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetText(2032149), StringTable.GetText(1969371), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3008))
                clist(ConstantTable2.ConstantHashValue(303)) = gc.FormatPlain(StringTable.GetText(1953864))
                clist(ConstantTable2.ConstantHashValue(65)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2032445), StringTable.GetText(2032407), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2273))
                clist(ConstantTable2.ConstantHashValue(107)) = gc.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(91), _RangeType), StringTable.GetText(2029321), StringTable.GetText(2032448), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3002))
                gc.SetIndent(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                clist(ConstantTable2.ConstantHashValue(335)) = gc.FormatPlain(StringTable.GetText(1917362))
                clist(ConstantTable2.ConstantHashValue(3)) = gc.BuildLabelTextBasic(StringTable.GetText(1917421), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                clist(ConstantTable2.ConstantHashValue(30)) = gc.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                gc.EndGroup()
                clist(ConstantTable2.ConstantHashValue(109)) = gc.BuildPanelHeader()
                gc.BeginGroup()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), clist, gc)
                clist(ConstantTable2.ConstantHashValue(11)) = gc.BuildLabelA()
                clist(ConstantTable2.ConstantHashValue(46)) = gc.BuildLabelC()
                clist(ConstantTable2.ConstantHashValue(158)) = gc.FormatDefault()
                clist(ConstantTable2.ConstantHashValue(27)) = gc.BuildLabelB()
                clist(ConstantTable2.ConstantHashValue(336)) = gc.TextHeadingC()
                gc.SavePage()
                gc.SetMargins(ConstantTable2.ConstantHashValue(204), ConstantTable2.ConstantHashValue(206))
                ' Titles here pass ConstantHashValue(15) as their second argument, matching cases
                ' 0 and 2, not case 6.
                clist(ConstantTable2.ConstantHashValue(34)) = gc.MakeTitle(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(35)) = gc.MakeTitle(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(36)) = gc.MakeTitle(StringTable.GetText(2038828), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(40)) = gc.MakeTitle(StringTable.GetText(2039314), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(37)) = gc.MakeTitle(StringTable.GetText(2029321), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(81)) = gc.FormatPlain(StringTable.GetText(1922990))
                clist(ConstantTable2.ConstantHashValue(48)) = gc.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(1922969), StringTable.GetText(1922944), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(4318), the one argument that differs from
                ' case 6's call.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4318), clist, gc, ConstantTable2.ConstantHashValue(85))
                gc.SetColumnWidths(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
                Dim sl As Integer
                Dim ry As Integer
                Dim am As Integer
                sl = ConstantTable2.ConstantHashValue(206)
                ry = ConstantTable2.ConstantHashValue(339)
                am = ConstantTable2.ConstantHashValue(249)
                clist(ConstantTable2.ConstantHashValue(64)) = gc.TextHeadingE()
                gc.SetMargins(am, sl)
                clist(ConstantTable2.ConstantHashValue(98)) = gc.MakeFooter(StringTable.GetText(1916915), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(45)) = gc.MakeFooter(StringTable.GetText(1907229), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(340)) = gc.MakeFooter(StringTable.GetText(2038828), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(220)) = gc.MakeFooter(StringTable.GetText(2039314), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(209)) = gc.MakeFooter(StringTable.GetText(2029321), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                clist(ConstantTable2.ConstantHashValue(339)) = gc.FormatPlain(StringTable.GetText(2042488))
                ' The margins switch to (am, ry) before the buttons, as in case 6.
                gc.SetMargins(am, ry)
                ' This button passes ConstantHashValue(1460) and the 2038195 text, while case 6's
                ' button at this slot used 4312 and 2042590.
                clist(ConstantTable2.ConstantHashValue(85)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1986233), StringTable.GetText(2038195), ConstantTable2.ConstantHashValue(1460), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(57)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1916915), StringTable.GetText(1916823), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(56)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1907229), StringTable.GetText(1944638), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(58)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(1921874), StringTable.GetText(1921877), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(59)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2038828), StringTable.GetText(2038482), ConstantTable2.ConstantHashValue(2668), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(115)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2039314), StringTable.GetText(2038628), ConstantTable2.ConstantHashValue(4319), ConstantTable2.ConstantHashValue(342))
                clist(ConstantTable2.ConstantHashValue(54)) = gc.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2029321), StringTable.GetText(2029235), ConstantTable2.ConstantHashValue(4315), ConstantTable2.ConstantHashValue(342))

            ' Differences of 3, 4 and 5 are matched but do nothing. sh, num_row, clist and gc stay
            ' as the caller passed them, just as with Case Else.
            Case 3, 4, 5

            ' Any other difference returns at once without touching the outputs.
            Case Else
                Return
        End Select

    End Sub

End Module
