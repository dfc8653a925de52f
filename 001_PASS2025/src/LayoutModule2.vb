Imports PASS_2025.ConstantTable2
Imports PASS_2025.Enums

''' <summary>
''' Module members are shared, so callers reach BuildLayout by name without creating an instance.
''' The Sub reads no module-level field. Everything it produces leaves through its ByRef parameters
''' or through the calls it makes on panel and on PanelLayoutHelper. The two Imports let members of
''' PASS_2025.ConstantTable2 and PASS_2025.Enums be named in the Case bodies without that prefix, so
''' moving this code elsewhere needs the same Imports or fully qualified names.
''' </summary>
Module LayoutModule2

    ''' <summary>
    ''' BuildLayout fills the ByRef outputs for the procedure that matches procedureId: the title,
    ''' itemCount, a newly sized items array and the panel state. If no Case matches, nothing is
    ''' assigned. The caller then gets back exactly what it passed in, including an old or Nothing
    ''' items array and an untouched panel. procedureId is only read. Each Case stands alone, so a
    ''' change made in one Case is not seen by the others.
    ''' </summary>
    Sub BuildLayout(ByRef procedureId As Integer, ByRef title As String, ByRef itemCount As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)

        ' The Case values are ConstantHashValue results, evaluated at run time from the top down.
        ' The first Case whose value equals procedureId runs and the rest are skipped. If two of
        ' these calls ever return the same number, the later Case can never be reached.
        Select Case procedureId

            ' From the top, this Case shows the order every Case follows. It builds header texts
            ' and range buttons, then appended buttons and menus, then four menu groups, each with
            ' an indented pair and a three-button row. Next come a block placed by SetPosition,
            ' labels and subtitles, and three check groups built from one SavePage. Sized labels,
            ' headers, LayoutPanelA and footers follow. Two closing button runs, split by
            ' RestorePage and LayoutColumns, end it. The other Cases vary this sequence, so
            ' reading this one first makes their differences easy to spot.
            Case ConstantHashValue(2619)
                ' All four Cases pass text id 904815 here, so the returned title never tells the
                ' Cases apart. A caller that needs to know which layout was built has to keep
                ' procedureId or compare itemCount. Because title is ByRef, a caller passing a
                ' plain variable sees the new value at once. If a later statement in this Case
                ' throws, the title and itemCount are already changed while the array may be only
                ' partly filled.
                title = StringTable.GetText(904815)
                ' itemCount comes from the same ConstantHashValue argument as the slot
                ' items(ConstantHashValue(1694)) filled further down. The slot whose index equals
                ' itemCount is therefore written in this Case. Changing either one without the
                ' other can push that assignment past the bound set by the ReDim.
                itemCount = ConstantHashValue(1694)
                ' ReDim without Preserve replaces the caller's array, so entries from an earlier
                ' build are discarded. Visual Basic bounds start at zero and include the upper
                ' bound, so the array holds itemCount + ConstantHashValue(1) slots. For example,
                ' an itemCount of 40 with an addend of 1 gives upper bound 40 and 41 slots. Every
                ' index written below must stay within that bound, or the assignment throws
                ' IndexOutOfRangeException. Slots that no statement assigns stay Nothing, and
                ' whatever reads items has to accept that.
                ReDim items(itemCount + ConstantHashValue(1) - 1)
                ' labelWidth is passed only to the button at items(ConstantHashValue(1675)). Other
                ' calls that pass the same ConstantHashValue(137) do so directly, so changing
                ' labelWidth does not affect them.
                Dim labelWidth As Integer = ConstantHashValue(137)
                ' panelWidth is both the width handed to InitPanel and the base of rightLeft. A
                ' new width therefore also shifts every indented button that takes rightLeft.
                Dim panelWidth As Integer = ConstantHashValue(1105)
                ' rightLeft is panelWidth plus ConstantHashValue(306). For example, a width of 300
                ' and an addend of 25 give 325. It is computed once, before InitPanel, and passed
                ' unchanged to every indented button pair. Nothing recomputes it if the panel is
                ' resized later.
                Dim rightLeft As Integer = panelWidth + ConstantHashValue(306)
                ' InitPanel runs before any item is built, in every Case, so its state is in place
                ' before the first Format or Build call. The last argument is a Boolean computed
                ' at run time from ConstantHashValue(1) <> 0. The same expression is passed to
                ' SetPageVisibility further down.
                panel.InitPanel(panelWidth, ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
                ' titleHead and titleTail are read only by the concatenation two lines down. Their
                ' ids, 986198 and 986294, are repeated exactly in the ConstantHashValue(2618)
                ' Case. A change meant for both of the first two layouts therefore has to be made
                ' in both places, and editing one leaves the other with the old head and tail. The
                ' lookups run head, tail, then middle, because the middle lookup happens inside
                ' the concatenation itself.
                Dim titleHead As String = StringTable.GetText(986198)
                Dim titleTail As String = StringTable.GetText(986294)
                ' The & operator treats a Nothing operand as an empty string. A missing text
                ' therefore shortens the title instead of throwing. Text id 986278 in the middle
                ' is shared by all four Cases; only the head and tail ids change between the first
                ' two Cases and the last two.
                Dim titleText As String = titleHead & StringTable.GetText(986278) & titleTail
                ' FormatTitle runs first, with an empty second argument. Its result becomes the
                ' third argument of FormatCellWithValue.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1631), panel.FormatTitle(titleText, ""), ConstantHashValue(137))
                ' Slot indexes are not in build order; each statement names its own slot.
                ' Reordering statements does not move entries within items, but it changes which
                ' panel state each call runs under.
                items(ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(986260))
                ' The plain texts in slots ConstantHashValue(23), (272), (273) and (282) are
                ' interleaved with the range buttons rather than grouped, so each FormatPlain runs
                ' under whatever panel state the button before it left. In the last two Cases an
                ' extra FormatPlain for items(ConstantHashValue(21)) is built between the (23) and
                ' (272) texts. That changes the panel state this line runs under in those Cases,
                ' even though its own id and slot stay the same.
                items(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(986327))
                ' The same caption ids used by these range buttons (903923, 904015, 942989,
                ' 943075, 943067, 949264) reappear as the second text of the BuildFullButtonBasic
                ' rows at the end of the Case. Changing an id here leaves those rows unchanged.
                items(ConstantHashValue(25)) = panel.BuildRangeButton(_RangeType.daty, StringTable.GetText(903923), StringTable.GetText(986408), ConstantHashValue(174), ConstantHashValue(946))
                ' The daty and datr buttons are built in the same order and with the same
                ' arguments in all four Cases. Their captions, 903923 and 904015, are also the
                ' texts of the first two headers, items(ConstantHashValue(109)) and (180), and of
                ' the first two footers, items(ConstantHashValue(27)) and (528). Each of those
                ' calls makes its own lookup, so editing an id in one place changes only that item
                ' and leaves the matching header or footer as it was.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(_RangeType.datr, StringTable.GetText(904015), StringTable.GetText(986385), ConstantHashValue(43), ConstantHashValue(944))
                ' This plain text sits between the date buttons and the ckre button and uses id
                ' 986735 in all four Cases. Moving it past the ckre button would change the panel
                ' state that button is built under. The slot it fills stays ConstantHashValue(273)
                ' wherever the statement is placed.
                items(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(986735))
                ' This call is the same in the first two Cases. The ckre _RangeType, both text ids
                ' and the fourth argument ConstantHashValue(330) are also the same in the last
                ' two. Only the final ConstantHashValue argument tells the button apart between
                ' the two pairs of Cases, so a change to its texts has to be made in all four
                ' Cases.
                items(ConstantHashValue(13)) = panel.BuildRangeButton(_RangeType.ckre, StringTable.GetText(942989), StringTable.GetText(942976), ConstantHashValue(330), ConstantHashValue(1632))
                ' This plain text, 942980, follows the ckre button and comes just before the tool
                ' button at items(ConstantHashValue(48)). It is the last FormatPlain before the
                ' namo and nazh range buttons and is the same in every Case. The run from here
                ' through the first namo button is therefore identical in the first two Cases. In
                ' the last two it differs only in that namo button's second text.
                items(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(942980))
                ' BuildToolButtonBasic takes only the _ToolButton member and no text. Its slot is
                ' filled between the ckre button and the namo buttons.
                items(ConstantHashValue(48)) = panel.BuildToolButtonBasic(_ToolButton.btm8)
                ' The two namo buttons share the _RangeType member and differ in their texts and
                ' last two arguments.
                items(ConstantHashValue(2)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943075), StringTable.GetText(943079), ConstantHashValue(299), ConstantHashValue(2063))
                ' The second namo button varies most between Cases. The first two Cases pass
                ' second text 949301 and ConstantHashValue(2620). The ConstantHashValue(2021) Case
                ' passes 1036764 and ConstantHashValue(2064). The ConstantHashValue(988) Case
                ' returns to 949301 but ends with ConstantHashValue(2080). Its caption 943067 and
                ' its fourth argument ConstantHashValue(180) stay fixed in all four.
                items(ConstantHashValue(12)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943067), StringTable.GetText(949301), ConstantHashValue(180), ConstantHashValue(2620))
                ' The nazh button's second text 949268 is the same id that all eight indented pair
                ' buttons later pass as their second text. Its fourth argument,
                ' ConstantHashValue(180), matches the second namo button, and also the third namo
                ' button in the last two Cases. Its last argument is ConstantHashValue(2621) only
                ' in this Case; the other three pass ConstantHashValue(2067).
                items(ConstantHashValue(4)) = panel.BuildRangeButton(_RangeType.nazh, StringTable.GetText(949264), StringTable.GetText(949268), ConstantHashValue(180), ConstantHashValue(2621))
                Dim leftOffset As Integer = panelWidth + ConstantHashValue(112)
                Dim rightOffset As Integer = panelWidth + ConstantHashValue(316)
                ' FormatPlain(949258) heads the appended-button run that follows: a dtbk button, a
                ' menu with a fixed text, and a dtbk button whose last position argument is
                ' derived from panel.CurrentTop. The whole run, this text included, is built
                ' identically in all four Cases. A change here has to be repeated in each Case if
                ' the layouts must stay alike.
                items(ConstantHashValue(1636)) = panel.FormatPlain(StringTable.GetText(949258))
                ' In the two positions where later rows pass panel.CurrentLeft and
                ' panel.CurrentTop, this call passes ConstantHashValue(0). It does not take its
                ' position values from the panel state.
                items(ConstantHashValue(1637)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949249), StringTable.GetText(948544), ConstantHashValue(1638), ConstantHashValue(1115), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' menuWidth holds the same ConstantHashValue(71) that the menu below passes
                ' directly. The button after the menu uses menuWidth. The two widths match only
                ' while both read ConstantHashValue(71).
                Dim menuWidth As Integer = ConstantHashValue(71)
                ' This menu takes its menu text from a single lookup, 948612, rather than from a
                ' built string such as the one at items(ConstantHashValue(1645)). The next button
                ' reads panel.CurrentTop right after this call returns. Whatever this call does to
                ' panel.CurrentTop therefore carries straight into that button's last position
                ' argument.
                items(ConstantHashValue(1639)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(948546), ConstantHashValue(0), ConstantHashValue(1640), ConstantHashValue(1113), ConstantHashValue(71), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(948612), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The last position argument is panel.CurrentTop minus ConstantHashValue(4), read
                ' just before this call and after the menu above has been built. This button
                ' therefore follows wherever the panel state stood after that menu. For example, a
                ' CurrentTop of 200 with a subtrahend of 4 passes 196. Putting another item
                ' between the two changes the number passed.
                items(ConstantHashValue(1641)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949035), StringTable.GetText(949007), ConstantHashValue(1642), ConstantHashValue(1112), menuWidth, ConstantHashValue(108), panel.CurrentTop - ConstantHashValue(4), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This FormatPlain and the FormatRaw after it introduce the large menu built next.
                ' Both ids, 981171 and 981758, and both slots are the same in all four Cases.
                ' FormatRaw is used again only for the two 960692 entries and for 982324, so each
                ' Case formats raw text into exactly four slots.
                items(ConstantHashValue(1643)) = panel.FormatPlain(StringTable.GetText(981171))
                items(ConstantHashValue(1644)) = panel.FormatRaw(StringTable.GetText(981758))
                ' Each part joins three text ids. Each menu block below appends a part, an item
                ' text and a closing text, in that order.
                Dim part1 As String = StringTable.GetText(981707) & StringTable.GetText(981868) & StringTable.GetText(980015)
                Dim part2 As String = StringTable.GetText(980032) & StringTable.GetText(980581) & StringTable.GetText(980762)
                Dim part3 As String = StringTable.GetText(966725) & StringTable.GetText(966860) & StringTable.GetText(973954)
                Dim part4 As String = StringTable.GetText(974101) & StringTable.GetText(974245) & StringTable.GetText(974361)
                Dim part5 As String = StringTable.GetText(974506) & StringTable.GetText(972847) & StringTable.GetText(972991)
                Dim part6 As String = StringTable.GetText(973006) & StringTable.GetText(973147) & StringTable.GetText(973308)
                Dim part7 As String = StringTable.GetText(973334) & StringTable.GetText(973495) & StringTable.GetText(973512)
                Dim part8 As String = StringTable.GetText(973667) & StringTable.GetText(973700) & StringTable.GetText(971813)
                Dim part9 As String = StringTable.GetText(971931) & StringTable.GetText(972074) & StringTable.GetText(972111)
                ' By the time menuText starts, this Case has made 36 text lookups for the parts
                ' and items: nine parts of three ids each, then nine single items. The nine
                ' closing ids are looked up inside the concatenation statements. Building the menu
                ' text therefore takes 45 calls to StringTable.GetText before BuildAppendedButtonA
                ' runs. Each item is read by exactly one block, the one whose part carries the
                ' same number.
                Dim item1 As String = StringTable.GetText(970873)
                Dim item2 As String = StringTable.GetText(986117)
                Dim item3 As String = StringTable.GetText(952245)
                Dim item4 As String = StringTable.GetText(952311)
                Dim item5 As String = StringTable.GetText(950322)
                Dim item6 As String = StringTable.GetText(950278)
                Dim item7 As String = StringTable.GetText(950506)
                Dim item8 As String = StringTable.GetText(950576)
                Dim item9 As String = StringTable.GetText(950529)
                ' menuText starts empty and gains one block per statement, from part1 through
                ' part9. The finished string holds the nine entries in exactly this order, so
                ' moving a statement reorders the menu text.
                Dim menuText As String = ""
                ' For example, if part1 were "P1", item1 "I1" and the closing text "C1", menuText
                ' would be "P1I1C1" after this line. The next line appends part2, item2 and its
                ' closing text to give "P1I1C1P2I2C2". This code adds no separator between blocks,
                ' so any spacing between entries has to come from the looked-up texts themselves.
                menuText = menuText & part1 & item1 & StringTable.GetText(950702)
                ' Strings in .NET are immutable, so each of these statements builds a new string
                ' holding everything so far plus one block, and the earlier string is dropped. The
                ' order of the closing ids (950702, 950826, 975124 and so on) is fixed by these
                ' lines alone, since no block refers to another.
                menuText = menuText & part2 & item2 & StringTable.GetText(950826)
                menuText = menuText & part3 & item3 & StringTable.GetText(975124)
                menuText = menuText & part4 & item4 & StringTable.GetText(975273)
                menuText = menuText & part5 & item5 & StringTable.GetText(975476)
                menuText = menuText & part6 & item6 & StringTable.GetText(948038)
                menuText = menuText & part7 & item7 & StringTable.GetText(946237)
                menuText = menuText & part8 & item8 & StringTable.GetText(946351)
                menuText = menuText & part9 & item9 & StringTable.GetText(946492)
                ' The whole concatenated menuText is handed to this one menu as a single argument.
                ' No other item in this Case uses the nine blocks.
                items(ConstantHashValue(1645)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(946983), ConstantHashValue(0), ConstantHashValue(1646), ConstantHashValue(1130), ConstantHashValue(136), ConstantHashValue(0), ConstantHashValue(0), menuText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' These two menus share caption id 938178 and pass an empty menu text. Their other
                ' ConstantHashValue arguments and their slots tell them apart.
                items(ConstantHashValue(670)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2622), ConstantHashValue(2623), ConstantHashValue(339), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Apart from the slot, this menu differs from the one above only in its fourth,
                ' fifth and sixth arguments: ConstantHashValue(2624), (2625) and (125) against
                ' (2622), (2623) and (339). In the last two Cases the first of the pair becomes
                ' (2068) or (2082), (2069) or (2083), and (42). The second becomes (2070), (1131)
                ' and (125), so its sixth argument is the only one of the three that is unchanged
                ' in all four Cases.
                items(ConstantHashValue(1649)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2624), ConstantHashValue(2625), ConstantHashValue(125), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu takes its text straight from id 960637. The two slots filled next both
                ' receive raw text id 960692, each in its own slot, so changing one statement
                ' leaves the other slot as it was.
                items(ConstantHashValue(1652)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(960561), ConstantHashValue(0), ConstantHashValue(1653), ConstantHashValue(857), ConstantHashValue(316), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(960637), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1654)) = panel.FormatRaw(StringTable.GetText(960692))
                items(ConstantHashValue(1655)) = panel.FormatRaw(StringTable.GetText(960692))
                ' choiceText is fetched after the two raw entries and read only by the menu on the
                ' next line. The four group menus all pass ConstantHashValue(826) and (728) in
                ' their fifth and sixth positions. Their fourth argument is (1657) for the first
                ' two menus and (1677) for the last two, so the groups pair up by that value
                ' rather than by their order.
                Dim choiceText As String = StringTable.GetText(960649)
                ' This is the first of four menus that pass ConstantHashValue(1) in the third
                ' position; the other menus pass ConstantHashValue(0). Each of the four is
                ' followed by PushIndent, two buttons with texts 982669 and 982657 and rightLeft,
                ' PopIndent, and then a row of three buttons. This menu and the one at
                ' items(ConstantHashValue(1668)) pass the same ConstantHashValue(1657).
                items(ConstantHashValue(1656)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(952170), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), choiceText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Every PushIndent in this method is closed by a PopIndent before the next
                ' unindented statement. A row added inside the pair runs under the indent; a row
                ' added after PopIndent does not. Keep each PushIndent paired with its own
                ' PopIndent.
                panel.PushIndent()
                ' The indented pair passes rightLeft and ConstantHashValue(88) where the
                ' unindented rows pass panel.CurrentLeft and panel.CurrentTop. These two values do
                ' not depend on what was built before them.
                items(ConstantHashValue(1658)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The second button of each indented pair differs from the first only in its
                ' caption (982657 against 982669) and in its fourth and fifth arguments,
                ' ConstantHashValue(1661) and (1135) against (1659) and (167). The four pairs in a
                ' Case repeat these two calls unchanged except for the slot, and all four Cases do
                ' the same. The same two buttons are thus built four times per Case, and only
                ' their slots tell the groups apart.
                items(ConstantHashValue(1660)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' PopIndent runs before the three-button row, so that row is built at the outer
                ' level.
                panel.PopIndent()
                ' optionWidth and choiceWidth are separate variables with the same
                ' ConstantHashValue(136). The first button of every three-button row takes
                ' optionWidth and the other two take choiceWidth, so either set can be resized on
                ' its own.
                Dim optionWidth As Integer = ConstantHashValue(136)
                ' Arguments are evaluated left to right immediately before the call.
                ' panel.CurrentLeft and panel.CurrentTop therefore carry the values left by the
                ' PopIndent and every item built above. An item inserted between this row and the
                ' indented pair changes both numbers handed over here.
                items(ConstantHashValue(1662)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1007554), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' choiceWidth is declared after the first row's opening button. It stays in scope
                ' for the rest of the Case, and all four three-button rows read it for their
                ' second and third buttons. A Dim inside a Case block belongs to that block, so
                ' each Case declares its own optionWidth and choiceWidth, and no value carries
                ' over from one Case to another.
                Dim choiceWidth As Integer = ConstantHashValue(136)
                ' The second button of each row passes second text 982227, fourth argument
                ' ConstantHashValue(1665) and choiceWidth in every Case. Its caption changes by
                ' row: 1005716, 982093, 986705 and 985472 in this Case and in the last two. Its
                ' fifth argument is ConstantHashValue(1132) in those three Cases.
                items(ConstantHashValue(1664)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005716), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third button of each row passes an empty second text where the first two
                ' pass a text id.
                items(ConstantHashValue(1666)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005805), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' baseText, like choiceText and rangeText, is fetched into a local on the line
                ' before the one menu that reads it; limitText is fetched one menu earlier. Each
                ' of these four locals is read exactly once, so none of them carries text from one
                ' group into another.
                Dim baseText As String = StringTable.GetText(1024812)
                ' baseText goes to this menu only. Like the menu at
                ' items(ConstantHashValue(1656)), it passes ConstantHashValue(1657) and
                ' ConstantHashValue(826).
                items(ConstantHashValue(1668)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1024939), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), baseText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1669)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1670)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                ' The second row opens with caption 975642 but keeps the first row's second text
                ' 982115, ConstantHashValue(1663), ConstantHashValue(940) and optionWidth. Only
                ' the caption and the slot differ between the two opening buttons, so changing one
                ' of the shared arguments in one row only makes the two rows diverge.
                items(ConstantHashValue(1671)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(975642), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1672)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982093), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third button of the second row uses caption 982217, where the first row used
                ' 1005805. Its fourth and fifth arguments, ConstantHashValue(1667) and (1137), are
                ' the same in every row of every Case.
                items(ConstantHashValue(1673)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982217), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' FormatRaw(982324) stands between the second menu group and the lone button below
                ' it, and it is the last raw text before the third group. It uses the same id and
                ' slot in all four Cases.
                items(ConstantHashValue(1674)) = panel.FormatRaw(StringTable.GetText(982324))
                ' This button sits outside the menu groups. It passes labelWidth and
                ' ConstantHashValue(0) in both position arguments, so it does not read the panel's
                ' current position.
                items(ConstantHashValue(1675)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982301), StringTable.GetText(982485), ConstantHashValue(25), ConstantHashValue(824), labelWidth, ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim rangeText As String = StringTable.GetText(982474)
                ' rangeText goes to this menu only. This menu and the limitText menu further down
                ' share ConstantHashValue(1677).
                items(ConstantHashValue(1676)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(982693), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), rangeText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1678)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1679)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                ' The first button of this row passes ConstantHashValue(344) where the first two
                ' rows pass ConstantHashValue(940). The other two buttons repeat the arguments of
                ' the earlier rows.
                items(ConstantHashValue(1680)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982768), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' As in the first two rows, this button takes choiceWidth and reads the panel
                ' position at call time. The position values it receives are the ones left by the
                ' opening button on the line above, so changing that button's width or arguments
                ' also changes what this button is given.
                items(ConstantHashValue(1681)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(986705), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1682)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985245), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' limitText is read before the menu at items(ConstantHashValue(1683)) is built,
                ' but only the menu after that one receives it.
                Dim limitText As String = StringTable.GetText(985222)
                ' This menu and the one at items(ConstantHashValue(1691)) read panel.CurrentLeft
                ' and panel.CurrentTop at call time. Each depends on the row built just before it.
                items(ConstantHashValue(1683)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985441), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu starts the fourth group, but it is not the first statement after the
                ' third group's row: the menu at items(ConstantHashValue(1683)) is built between
                ' them. Whatever that menu does to the panel state is already in place before this
                ' menu and its indented pair are built.
                items(ConstantHashValue(1685)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985410), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), limitText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1686)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1687)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                ' The fourth row opens with caption 985506 and repeats the third row's
                ' ConstantHashValue(1663), ConstantHashValue(344), second text 982820 and
                ' optionWidth. Its second and third buttons use captions 985472 and 985568, with
                ' the same trailing arguments the other rows pass in those positions.
                items(ConstantHashValue(1688)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985506), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1689)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985472), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1690)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985568), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu repeats every argument of the menu at items(ConstantHashValue(1683)),
                ' namely ConstantHashValue(0), (1684), (1143) and (338), except its caption
                ' 1009692 and its slot. Like that menu it reads panel.CurrentLeft and
                ' panel.CurrentTop, here after the fourth row. The two menus therefore receive
                ' different position values even though their other arguments match.
                items(ConstantHashValue(1691)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1009692), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu passes ConstantHashValue(0) for its position and an empty menu text.
                ' It is the last item before SetPosition.
                items(ConstantHashValue(1692)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(931822), ConstantHashValue(0), ConstantHashValue(1693), ConstantHashValue(835), ConstantHashValue(136), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The next block is built after this SetPosition. The first two Cases pass
                ' ConstantHashValue(1543) here and the last two pass ConstantHashValue(476).
                panel.SetPosition(ConstantHashValue(1543), ConstantHashValue(137))
                ' Here the slot index equals itemCount, and this assignment comes before
                ' LayoutPanelA, so LayoutPanelA finds that slot filled in this Case. In the last
                ' two Cases the matching slot, items(ConstantHashValue(2079)), is filled by the
                ' final statement, after LayoutPanelA. At that call it is still Nothing, because
                ' the array was just created by ReDim.
                items(ConstantHashValue(1694)) = panel.FormatPlain(StringTable.GetText(929848))
                ' This dtbk button passes ConstantHashValue(0) for its width and for both
                ' positions, unlike the earlier BuildButtonAppend calls, which pass a width. It
                ' follows the FormatPlain that opens the block after SetPosition, and its
                ' arguments are the same in all four Cases.
                items(ConstantHashValue(1695)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(929951), StringTable.GetText(930044), ConstantHashValue(1696), ConstantHashValue(881), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' BuildButtonBasic takes only the type, two texts and two ConstantHashValue
                ' arguments, and this is its only call in each Case. It follows the zero-width
                ' button and precedes the single BuildAppendedButtonB menu, so those three calls
                ' run in this order in every Case.
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(_ButtonType.dtbk, StringTable.GetText(930009), StringTable.GetText(942433), ConstantHashValue(1697), ConstantHashValue(1698))
                ' This is the only BuildAppendedButtonB call in the Case.
                items(ConstantHashValue(1699)) = panel.BuildAppendedButtonB(_ButtonType.menu, StringTable.GetText(942419), ConstantHashValue(0), ConstantHashValue(1700), ConstantHashValue(885), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' FormatPlain(942527) comes just before the full-width button on the next line.
                ' This text, its slot and the SetPosition arguments after the button are the same
                ' in every Case. The button's two texts change to 1062305 and 1062274 in the last
                ' two Cases.
                items(ConstantHashValue(1701)) = panel.FormatPlain(StringTable.GetText(942527))
                items(ConstantHashValue(1273)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(942482), StringTable.GetText(942466))
                ' This pair, ConstantHashValue(339) and ConstantHashValue(206), is passed to
                ' SetPosition again after LayoutPanelA in the first two Cases.
                panel.SetPosition(ConstantHashValue(339), ConstantHashValue(206))
                ' The block from this text through the subtitles is built after
                ' SetPosition(ConstantHashValue(339), ConstantHashValue(206)). This plain text,
                ' 942724, is the first item under that position in all four Cases.
                items(ConstantHashValue(1702)) = panel.FormatPlain(StringTable.GetText(942724))
                ' All five labels in this run pass ConstantHashValue(1) as the second argument and
                ' differ in text and third argument.
                items(ConstantHashValue(1703)) = panel.BuildLabelTextBasic(StringTable.GetText(942823), ConstantHashValue(1), ConstantHashValue(852))
                ' The third arguments of the five labels run ConstantHashValue(852), (853), (876),
                ' (877) and (878) in this Case and in the last two. The ConstantHashValue(2618)
                ' Case replaces (852) with (979) and (876) with (638), and adds a sixth label
                ' between the second and third.
                items(ConstantHashValue(1704)) = panel.BuildLabelTextBasic(StringTable.GetText(942789), ConstantHashValue(1), ConstantHashValue(853))
                items(ConstantHashValue(1705)) = panel.BuildLabelTextBasic(StringTable.GetText(942884), ConstantHashValue(1), ConstantHashValue(876))
                items(ConstantHashValue(1706)) = panel.BuildLabelTextBasic(StringTable.GetText(1001933), ConstantHashValue(1), ConstantHashValue(877))
                items(ConstantHashValue(1707)) = panel.BuildLabelTextBasic(StringTable.GetText(1002057), ConstantHashValue(1), ConstantHashValue(878))
                items(ConstantHashValue(1708)) = panel.TextHeadingA()
                ' The margin change comes after TextHeadingA and before the subtitles. Only calls
                ' from here on run under it.
                panel.SetMargins(ConstantHashValue(708), ConstantHashValue(206))
                ' The subtitles share ConstantHashValue(210), ConstantHashValue(1710) and three
                ' trailing ConstantHashValue(0) arguments. Only the text, the slot and the second
                ' argument vary, the latter being ConstantHashValue(15), (2), (1) or (8).
                items(ConstantHashValue(2076)) = panel.MakeSubtitle(StringTable.GetText(1002201), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This Case builds eleven subtitles, in slots ConstantHashValue(2076), (1711)
                ' through (1719), and (1264). The ConstantHashValue(2618) Case adds a twelfth at
                ' (1814); the last two Cases build the same eleven as here.
                items(ConstantHashValue(1711)) = panel.MakeSubtitle(StringTable.GetText(1002186), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1712)) = panel.MakeSubtitle(StringTable.GetText(1000356), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This subtitle reuses text id 942989, the caption of the ckre range button.
                items(ConstantHashValue(1264)) = panel.MakeSubtitle(StringTable.GetText(942989), ConstantHashValue(2), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1713)) = panel.MakeSubtitle(StringTable.GetText(1000326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1714)) = panel.MakeSubtitle(StringTable.GetText(1000435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1715)) = panel.MakeSubtitle(StringTable.GetText(1000430), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1716)) = panel.MakeSubtitle(StringTable.GetText(1000405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This is the only subtitle passing ConstantHashValue(1) as its second argument,
                ' and the next one is the only one passing ConstantHashValue(8). Both keep the
                ' same slot, text and arguments in all four Cases.
                items(ConstantHashValue(1717)) = panel.MakeSubtitle(StringTable.GetText(1007311), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1718)) = panel.MakeSubtitle(StringTable.GetText(947239), ConstantHashValue(8), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1719)) = panel.MakeSubtitle(StringTable.GetText(947208), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The Boolean comes from the same ConstantHashValue(1) <> 0 expression passed to
                ' InitPanel.
                panel.SetPageVisibility(ConstantHashValue(173), ConstantHashValue(338), ConstantHashValue(1) <> 0)
                ' FormatPlain(947304) is built after SetPageVisibility and before SavePage, so
                ' whatever SavePage records is taken after both that call and this text. The id
                ' and slot are the same in all four Cases.
                items(ConstantHashValue(1720)) = panel.FormatPlain(StringTable.GetText(947304))
                ' The two RestorePage calls in the check groups both come before the next
                ' SavePage. Each group after the first therefore begins from a RestorePage paired
                ' with this save. Adding another SavePage between the groups would change which
                ' saved state those calls pair with.
                panel.SavePage()
                ' Each check group has its own groupOffset and textOffset pair. The three groups
                ' differ by these offsets, their row height, their heading label and the first
                ' argument of each indexed button.
                Dim groupOffset1 As Integer = ConstantHashValue(0)
                ' textOffset1 is passed as the last argument of the nine labels in the first
                ' group, and groupOffset1 to its nine indexed buttons, so each group can be
                ' shifted by editing one declaration. For example, if groupOffset1 were 0 and
                ' groupOffset2 were 40, every button of the first group would receive 0 and every
                ' button of the second would receive 40. Rows inside one group never receive
                ' different offsets.
                Dim textOffset1 As Integer = ConstantHashValue(261)
                ' The first group's heading passes ConstantHashValue(1) as the second argument.
                ' The headings of the other two groups pass ConstantHashValue(0).
                items(ConstantHashValue(1721)) = panel.BuildLabelTextBasic(StringTable.GetText(948089), ConstantHashValue(1), ConstantHashValue(903))
                ' Each indexed button is followed by one indented label built with textOffset1.
                ' All nine labels use text id 904951, so the rows differ only in the first
                ' argument of BuildIndexedButtonOffset and in their slots.
                items(ConstantHashValue(1722)) = panel.BuildIndexedButtonOffset(ConstantHashValue(121), groupOffset1)
                ' Each of the 27 labels in the three check groups is wrapped in its own PushIndent
                ' and PopIndent, so the indent covers only that label, and the next indexed button
                ' starts back at the outer level. Leaving out one PopIndent would leave every
                ' later item in the Case running under that extra PushIndent.
                panel.PushIndent()
                items(ConstantHashValue(1723)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                ' Each row after the first repeats the same pattern: indexed button, PushIndent,
                ' label, PopIndent. Only the argument of BuildIndexedButtonOffset and the two
                ' slots change from row to row. Adding a row means adding four statements and two
                ' new slot indexes, both of which must lie within the bound set by the ReDim.
                items(ConstantHashValue(1724)) = panel.BuildIndexedButtonOffset(ConstantHashValue(65), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1725)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1726)) = panel.BuildIndexedButtonOffset(ConstantHashValue(41), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1727)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1728)) = panel.BuildIndexedButtonOffset(ConstantHashValue(120), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1729)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                ' This indexed button is stored at items(ConstantHashValue(174)), outside the
                ' ConstantHashValue(1722)-to-(1738) run the other rows of the group use. Its label
                ' keeps that run and takes (1730). The same slot (174) is used for this row in all
                ' four Cases.
                items(ConstantHashValue(174)) = panel.BuildIndexedButtonOffset(ConstantHashValue(86), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1730)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1731)) = panel.BuildIndexedButtonOffset(ConstantHashValue(87), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1732)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1733)) = panel.BuildIndexedButtonOffset(ConstantHashValue(88), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1734)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1735)) = panel.BuildIndexedButtonOffset(ConstantHashValue(66), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1736)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                ' The last indexed button of the first group passes ConstantHashValue(458). Its
                ' label fills items(ConstantHashValue(1738)), the end of the first group's slot
                ' run, and RestorePage follows directly after the PopIndent.
                items(ConstantHashValue(1737)) = panel.BuildIndexedButtonOffset(ConstantHashValue(458), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1738)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                ' RestorePage comes before SetRowHeight, so the new row height is set after the
                ' restore and applies to the second group. The first group was built under the row
                ' height in effect when SavePage ran.
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(507))
                ' groupOffset2 and textOffset2 are used only by the second group. Changing them
                ' leaves the first and third groups where they are.
                Dim groupOffset2 As Integer = ConstantHashValue(160)
                ' groupOffset2 is set from ConstantHashValue(160), the same call whose result
                ' InitPanel receives as its second argument. The two are separate values, so
                ' changing this declaration does not change what InitPanel was given.
                Dim textOffset2 As Integer = ConstantHashValue(1739)
                ' This heading is the first item after SetRowHeight(ConstantHashValue(507)), so
                ' unlike the first group's heading it is built under that row height. It shares
                ' its third argument, ConstantHashValue(903), with the other two headings in this
                ' Case.
                items(ConstantHashValue(1740)) = panel.BuildLabelTextBasic(StringTable.GetText(948060), ConstantHashValue(0), ConstantHashValue(903))
                ' The second group's indexed buttons pass ConstantHashValue(1), (2), (12), (7),
                ' (15), (8), (6), (24) and (25) in that order, each with groupOffset2. Its slots
                ' run from (1741) to (1758), alternating button and label. The
                ' ConstantHashValue(2618) Case uses a different argument list.
                items(ConstantHashValue(1741)) = panel.BuildIndexedButtonOffset(ConstantHashValue(1), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1742)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1743)) = panel.BuildIndexedButtonOffset(ConstantHashValue(2), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1744)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1745)) = panel.BuildIndexedButtonOffset(ConstantHashValue(12), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1746)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1747)) = panel.BuildIndexedButtonOffset(ConstantHashValue(7), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1748)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1749)) = panel.BuildIndexedButtonOffset(ConstantHashValue(15), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1750)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1751)) = panel.BuildIndexedButtonOffset(ConstantHashValue(8), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1752)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1753)) = panel.BuildIndexedButtonOffset(ConstantHashValue(6), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1754)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1755)) = panel.BuildIndexedButtonOffset(ConstantHashValue(24), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1756)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1757)) = panel.BuildIndexedButtonOffset(ConstantHashValue(25), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1758)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                ' There has been no SavePage since the one before the first group. This
                ' RestorePage, like the earlier one, pairs with that save, so the third group
                ' starts from the same saved state as the second.
                panel.RestorePage()
                ' This second SetRowHeight comes after the RestorePage above. The third group is
                ' therefore built under ConstantHashValue(945), while the second was built under
                ' ConstantHashValue(507).
                panel.SetRowHeight(ConstantHashValue(945))
                ' groupOffset3 and textOffset3 are used only by the third group.
                Dim groupOffset3 As Integer = ConstantHashValue(1759)
                Dim textOffset3 As Integer = ConstantHashValue(1251)
                ' The third group's heading uses text 943016 and, like the second, passes
                ' ConstantHashValue(0) as its second argument. Its indexed buttons pass
                ' ConstantHashValue(4), (3), (31), (48), (18), (67), (26), (68) and (64), in that
                ' order.
                items(ConstantHashValue(1760)) = panel.BuildLabelTextBasic(StringTable.GetText(943016), ConstantHashValue(0), ConstantHashValue(903))
                items(ConstantHashValue(1761)) = panel.BuildIndexedButtonOffset(ConstantHashValue(4), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1762)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1763)) = panel.BuildIndexedButtonOffset(ConstantHashValue(3), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1764)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1765)) = panel.BuildIndexedButtonOffset(ConstantHashValue(31), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1766)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1767)) = panel.BuildIndexedButtonOffset(ConstantHashValue(48), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1768)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1769)) = panel.BuildIndexedButtonOffset(ConstantHashValue(18), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1770)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1771)) = panel.BuildIndexedButtonOffset(ConstantHashValue(67), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1772)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1773)) = panel.BuildIndexedButtonOffset(ConstantHashValue(26), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1774)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1775)) = panel.BuildIndexedButtonOffset(ConstantHashValue(68), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1776)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1777)) = panel.BuildIndexedButtonOffset(ConstantHashValue(64), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1778)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                ' Unlike the second and third groups, no RestorePage runs first. The sized labels
                ' below are built on whatever panel state the third group left behind, with only
                ' the row height changed.
                panel.SetRowHeight(ConstantHashValue(108))
                ' The first sized label is built right after SetRowHeight(ConstantHashValue(108))
                ' and, like the nine after it, passes ConstantHashValue(0) as its second argument.
                ' Its text 932468 is the same in every Case.
                items(ConstantHashValue(1779)) = panel.BuildLabelSizedSimple(StringTable.GetText(932468), ConstantHashValue(0))
                ' The spacer takes a slot of its own between the labels. Removing it frees that
                ' index and leaves the slot Nothing.
                items(ConstantHashValue(1780)) = panel.BuildSpacer(ConstantHashValue(4))
                ' Ten sized labels and one spacer make up this run, in slots
                ' ConstantHashValue(1779) through (1789). The spacer holds (1780), so the labels
                ' take (1779) and (1781) to (1789).
                items(ConstantHashValue(1781)) = panel.BuildLabelSizedSimple(StringTable.GetText(931601), ConstantHashValue(0))
                items(ConstantHashValue(1782)) = panel.BuildLabelSizedSimple(StringTable.GetText(904929), ConstantHashValue(0))
                items(ConstantHashValue(1783)) = panel.BuildLabelSizedSimple(StringTable.GetText(905017), ConstantHashValue(0))
                items(ConstantHashValue(1784)) = panel.BuildLabelSizedSimple(StringTable.GetText(905056), ConstantHashValue(0))
                items(ConstantHashValue(1785)) = panel.BuildLabelSizedSimple(StringTable.GetText(903250), ConstantHashValue(0))
                items(ConstantHashValue(1786)) = panel.BuildLabelSizedSimple(StringTable.GetText(903506), ConstantHashValue(0))
                items(ConstantHashValue(1787)) = panel.BuildLabelSizedSimple(StringTable.GetText(903589), ConstantHashValue(0))
                items(ConstantHashValue(1788)) = panel.BuildLabelSizedSimple(StringTable.GetText(903554), ConstantHashValue(0))
                ' The last sized label, 903622, is followed directly by SetPosition, so nothing
                ' but that position change separates the sized labels from the next block.
                items(ConstantHashValue(1789)) = panel.BuildLabelSizedSimple(StringTable.GetText(903622), ConstantHashValue(0))
                ' SetPosition runs after the sized labels and before the next block of labels and
                ' headers.
                panel.SetPosition(ConstantHashValue(37), ConstantHashValue(206))
                ' FormatPlain(903696) and the label after it open the block that ends with the six
                ' headers and the usbk button. Every item in that block is built before
                ' LayoutPanelA runs.
                items(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(903696))
                items(ConstantHashValue(191)) = panel.BuildLabelTextBasic(StringTable.GetText(903850), ConstantHashValue(1), ConstantHashValue(207))
                ' The argument equals the slot index the separator is stored in on the next
                ' statement. If either the label's argument or the separator's slot moves, change
                ' the other to match.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(208))
                panel.PushIndent()
                ' The separator is the only item built inside this PushIndent pair.
                items(ConstantHashValue(208)) = panel.BuildSeparator()
                panel.PopIndent()
                ' BuildLabelA, BuildLabelC, FormatDefault, BuildLabelB and TextHeadingB take no
                ' text. Each result goes into the slot named on its line.
                items(ConstantHashValue(1790)) = panel.BuildLabelA()
                ' Apart from FormatDefault, whose slot moves in the ConstantHashValue(2618) Case,
                ' these no-argument builders fill the same slots, (1790), (98), (65) and (136), in
                ' every Case. Code reading those slots can rely on them for any of the four
                ' layouts.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' The FormatDefault slot is ConstantHashValue(2626) here and in the last two
                ' Cases, and ConstantHashValue(2628) in the second Case.
                items(ConstantHashValue(2626)) = panel.FormatDefault()
                items(ConstantHashValue(65)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingB()
                ' The six headers share ConstantHashValue(15), ConstantHashValue(210),
                ' ConstantHashValue(1791) and three trailing zeros; only the text and slot change.
                items(ConstantHashValue(109)) = panel.MakeHeader(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The six headers are built back to back with no SetPosition, SetMargins or indent
                ' call among them, so each one runs on the panel state the previous header left.
                items(ConstantHashValue(180)) = panel.MakeHeader(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Header text 904109 is the one the last two Cases replace, with 1051192 and
                ' 1081176. In each of those Cases the footer at items(ConstantHashValue(43)) takes
                ' the same replacement, so the header and footer stay matched only while both are
                ' edited together.
                items(ConstantHashValue(261)) = panel.MakeHeader(StringTable.GetText(904109), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeHeader(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The fifth and sixth headers, 908514 and 907282, have no matching footer: the
                ' footer run after LayoutPanelA uses only the first four header texts.
                items(ConstantHashValue(72)) = panel.MakeHeader(StringTable.GetText(908514), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(448)) = panel.MakeHeader(StringTable.GetText(907282), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' FormatPlain(1003292) and the usbk button after it are the last two items
                ' LayoutPanelA can see. Anything inserted after them but before the call is also
                ' visible to LayoutPanelA; anything inserted after the call is not.
                items(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(1003292))
                ' This is the only usbk button in the Case.
                items(ConstantHashValue(120)) = panel.BuildFullButtonHeight(_ButtonType.usbk, StringTable.GetText(1003390), StringTable.GetText(1003357), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' metrics is declared without New and only two of its fields are set. This relies
                ' on StyleMetrics being a Structure; a class would still be Nothing here, and the
                ' field assignment would throw NullReferenceException. Any field not set keeps its
                ' type default (zero, False or Nothing). Each call to this method starts from that
                ' default again.
                Dim metrics As PanelLayoutHelper.StyleMetrics
                ' Offset2 and Offset3 get ConstantHashValue(258) and (170) in every Case, and the
                ' last argument of LayoutPanelA is always ConstantHashValue(116). Among the values
                ' passed directly, only the first argument of that call changes between Cases.
                metrics.Offset2 = ConstantHashValue(258)
                metrics.Offset3 = ConstantHashValue(170)
                ' The items array is a reference type, so LayoutPanelA works on the same array
                ' this method is filling. At this point it can see every slot assigned above and
                ' none of the slots assigned below. If it writes a slot, a later assignment here
                ' to the same index replaces that entry. Moving a statement across this call
                ' changes what LayoutPanelA finds.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(2627), metrics, items, panel, ConstantHashValue(116))
                ' SetPosition runs right after LayoutPanelA, so the footers are built after that
                ' layout. The last two Cases pass ConstantHashValue(37) here instead of
                ' ConstantHashValue(339).
                panel.SetPosition(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' The four footers reuse the text ids of the first four headers (903923, 904015,
                ' 904109, 908440). Change both places if they must keep showing the same text.
                items(ConstantHashValue(27)) = panel.MakeFooter(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The four footers share ConstantHashValue(15), (210), (219) and three zeros. They
                ' mirror the headers' arguments except that (219) takes the place of (1791).
                items(ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(904109), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' FormatPlain(1001795) is built after the footers and before SavePage, so whatever
                ' SavePage records is taken after it. Its id and slot are the same in all four
                ' Cases.
                items(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(1001795))
                ' The margins set next apply between this SavePage and the RestorePage after the
                ' four buttons.
                panel.SavePage()
                ' The four buttons built under these margins are the only ones between SavePage
                ' and RestorePage.
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                ' The four buttons in this margin span pair a caption with a second text. Three of
                ' those second texts, 942989, 904015 and 903923, are the ckre and date captions
                ' used above; 1031458 is not used elsewhere in the Case. The middle two captions,
                ' 1031266 and 1031356, are the same in all four Cases. The fourth caption differs
                ' in every Case, and the first differs only in the ConstantHashValue(2618) Case.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1024974), StringTable.GetText(942989))
                items(ConstantHashValue(115)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031266), StringTable.GetText(904015))
                items(ConstantHashValue(60)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031356), StringTable.GetText(903923))
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031329), StringTable.GetText(1031458))
                ' RestorePage runs before LayoutColumns, so the three buttons after it are built
                ' under LayoutColumns and not under the margins above.
                panel.RestorePage()
                ' The first two Cases pass ConstantHashValue(136) and ConstantHashValue(19) here,
                ' while the last two pass ConstantHashValue(398) and ConstantHashValue(108).
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(19), ConstantHashValue(309))
                ' After LayoutColumns, the closing buttons pair new captions with the namo and
                ' nazh captions 943075, 943067 and 949264 as their second texts. This Case builds
                ' three of them, in slots ConstantHashValue(57), (56) and (58).
                items(ConstantHashValue(57)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1022037), StringTable.GetText(943075))
                items(ConstantHashValue(56)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1022502), StringTable.GetText(943067))
                ' This is the last statement of the Case. Control then passes End Select and the
                ' Sub returns, with no closing call on panel after these three buttons, so the
                ' caller receives panel in the state they left.
                items(ConstantHashValue(58)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1022620), StringTable.GetText(949264))

            ' This Case follows the same sequence as the ConstantHashValue(2619) Case but swaps
            ' several text ids and arguments. It adds slots items(ConstantHashValue(2074)) and
            ' items(ConstantHashValue(1814)), its check groups pass different indexed-button
            ' arguments, and FormatDefault goes to ConstantHashValue(2628).
            Case ConstantHashValue(2618)
                ' Apart from itemCount, the opening statements of this Case match the first Case
                ' line for line. The title id 904815, the array sizing formula, the widths and the
                ' title cell are unchanged.
                title = StringTable.GetText(904815)
                ' itemCount comes from ConstantHashValue(1814), the same argument as the subtitle
                ' slot items(ConstantHashValue(1814)) below. Change both together or that
                ' assignment can fall outside the array.
                itemCount = ConstantHashValue(1814)
                ' The array is sized from this Case's own itemCount, so its length can differ from
                ' the first Case.
                ReDim items(itemCount + ConstantHashValue(1) - 1)
                ' labelWidth, panelWidth and rightLeft are declared again in this Case. Each Case
                ' block has its own scope, so nothing carries over from the first Case; the same
                ' ConstantHashValue calls are simply made again.
                Dim labelWidth As Integer = ConstantHashValue(137)
                Dim panelWidth As Integer = ConstantHashValue(1105)
                ' rightLeft is derived from panelWidth exactly as in the first Case.
                Dim rightLeft As Integer = panelWidth + ConstantHashValue(306)
                ' panel is ByRef, so if PanelState is a structure, the changes made by InitPanel
                ' and every later call reach the caller's variable; passed ByVal they would change
                ' only a copy. InitPanel receives the same four arguments in every Case.
                panel.InitPanel(panelWidth, ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
                Dim titleHead As String = StringTable.GetText(986198)
                Dim titleTail As String = StringTable.GetText(986294)
                Dim titleText As String = titleHead & StringTable.GetText(986278) & titleTail
                ' The title cell is built from the same text ids as the first Case.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1631), panel.FormatTitle(titleText, ""), ConstantHashValue(137))
                items(ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(986260))
                items(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(986327))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(_RangeType.daty, StringTable.GetText(903923), StringTable.GetText(986408), ConstantHashValue(174), ConstantHashValue(946))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(_RangeType.datr, StringTable.GetText(904015), StringTable.GetText(986385), ConstantHashValue(43), ConstantHashValue(944))
                items(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(986735))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(_RangeType.ckre, StringTable.GetText(942989), StringTable.GetText(942976), ConstantHashValue(330), ConstantHashValue(1632))
                items(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(942980))
                ' The tool button and both namo buttons in this Case have the first Case's
                ' arguments unchanged. The first difference from that Case in build order is the
                ' nazh button below.
                items(ConstantHashValue(48)) = panel.BuildToolButtonBasic(_ToolButton.btm8)
                items(ConstantHashValue(2)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943075), StringTable.GetText(943079), ConstantHashValue(299), ConstantHashValue(2063))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943067), StringTable.GetText(949301), ConstantHashValue(180), ConstantHashValue(2620))
                ' The nazh button passes ConstantHashValue(2067) as its last argument; the first
                ' Case passes ConstantHashValue(2621).
                items(ConstantHashValue(4)) = panel.BuildRangeButton(_RangeType.nazh, StringTable.GetText(949264), StringTable.GetText(949268), ConstantHashValue(180), ConstantHashValue(2067))
                Dim leftOffset As Integer = panelWidth + ConstantHashValue(112)
                Dim rightOffset As Integer = panelWidth + ConstantHashValue(316)
                items(ConstantHashValue(1636)) = panel.FormatPlain(StringTable.GetText(949258))
                items(ConstantHashValue(1637)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949249), StringTable.GetText(948544), ConstantHashValue(1638), ConstantHashValue(1115), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim menuWidth As Integer = ConstantHashValue(71)
                items(ConstantHashValue(1639)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(948546), ConstantHashValue(0), ConstantHashValue(1640), ConstantHashValue(1113), ConstantHashValue(71), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(948612), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This button also reads panel.CurrentTop just before the call, so it depends on
                ' the menu built on the previous statement.
                items(ConstantHashValue(1641)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949035), StringTable.GetText(949007), ConstantHashValue(1642), ConstantHashValue(1112), menuWidth, ConstantHashValue(108), panel.CurrentTop - ConstantHashValue(4), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' From FormatPlain(981171) through the nine-block menu, this Case repeats the
                ' first Case exactly, including all 45 text lookups that build menuText.
                items(ConstantHashValue(1643)) = panel.FormatPlain(StringTable.GetText(981171))
                items(ConstantHashValue(1644)) = panel.FormatRaw(StringTable.GetText(981758))
                Dim part1 As String = StringTable.GetText(981707) & StringTable.GetText(981868) & StringTable.GetText(980015)
                Dim part2 As String = StringTable.GetText(980032) & StringTable.GetText(980581) & StringTable.GetText(980762)
                Dim part3 As String = StringTable.GetText(966725) & StringTable.GetText(966860) & StringTable.GetText(973954)
                Dim part4 As String = StringTable.GetText(974101) & StringTable.GetText(974245) & StringTable.GetText(974361)
                Dim part5 As String = StringTable.GetText(974506) & StringTable.GetText(972847) & StringTable.GetText(972991)
                Dim part6 As String = StringTable.GetText(973006) & StringTable.GetText(973147) & StringTable.GetText(973308)
                Dim part7 As String = StringTable.GetText(973334) & StringTable.GetText(973495) & StringTable.GetText(973512)
                Dim part8 As String = StringTable.GetText(973667) & StringTable.GetText(973700) & StringTable.GetText(971813)
                Dim part9 As String = StringTable.GetText(971931) & StringTable.GetText(972074) & StringTable.GetText(972111)
                Dim item1 As String = StringTable.GetText(970873)
                Dim item2 As String = StringTable.GetText(986117)
                Dim item3 As String = StringTable.GetText(952245)
                Dim item4 As String = StringTable.GetText(952311)
                Dim item5 As String = StringTable.GetText(950322)
                Dim item6 As String = StringTable.GetText(950278)
                Dim item7 As String = StringTable.GetText(950506)
                Dim item8 As String = StringTable.GetText(950576)
                Dim item9 As String = StringTable.GetText(950529)
                Dim menuText As String = ""
                ' The nine blocks are appended in the same order as in the first Case.
                menuText = menuText & part1 & item1 & StringTable.GetText(950702)
                menuText = menuText & part2 & item2 & StringTable.GetText(950826)
                menuText = menuText & part3 & item3 & StringTable.GetText(975124)
                menuText = menuText & part4 & item4 & StringTable.GetText(975273)
                menuText = menuText & part5 & item5 & StringTable.GetText(975476)
                menuText = menuText & part6 & item6 & StringTable.GetText(948038)
                menuText = menuText & part7 & item7 & StringTable.GetText(946237)
                menuText = menuText & part8 & item8 & StringTable.GetText(946351)
                menuText = menuText & part9 & item9 & StringTable.GetText(946492)
                ' The nine-block menu is built with the first Case's arguments
                ' ConstantHashValue(1646), (1130) and (136). The last two Cases change all three
                ' of these along with the menu text.
                items(ConstantHashValue(1645)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(946983), ConstantHashValue(0), ConstantHashValue(1646), ConstantHashValue(1130), ConstantHashValue(136), ConstantHashValue(0), ConstantHashValue(0), menuText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Both 938178 menus here keep the first Case's arguments: ConstantHashValue(2622),
                ' (2623) and (339) for this one, and (2624), (2625) and (125) for the next. Only
                ' the last two Cases change them.
                items(ConstantHashValue(670)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2622), ConstantHashValue(2623), ConstantHashValue(339), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1649)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2624), ConstantHashValue(2625), ConstantHashValue(125), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu passes ConstantHashValue(2071) where the first Case passes
                ' ConstantHashValue(857).
                items(ConstantHashValue(1652)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(960561), ConstantHashValue(0), ConstantHashValue(1653), ConstantHashValue(2071), ConstantHashValue(316), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(960637), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1654)) = panel.FormatRaw(StringTable.GetText(960692))
                items(ConstantHashValue(1655)) = panel.FormatRaw(StringTable.GetText(960692))
                Dim choiceText As String = StringTable.GetText(960649)
                ' The first group menu and its indented pair are unchanged from the first Case. In
                ' this Case, the differences inside the menu groups are limited to the second
                ' button of each three-button row.
                items(ConstantHashValue(1656)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(952170), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), choiceText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1658)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1660)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                Dim optionWidth As Integer = ConstantHashValue(136)
                items(ConstantHashValue(1662)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1007554), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim choiceWidth As Integer = ConstantHashValue(136)
                ' The second button of each three-button row in this Case passes
                ' ConstantHashValue(2072) in the fifth position and its own text id, where the
                ' first Case passes ConstantHashValue(1132).
                items(ConstantHashValue(1664)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1044409), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(2072), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1666)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005805), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim baseText As String = StringTable.GetText(1024812)
                items(ConstantHashValue(1668)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1024939), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), baseText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1669)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1670)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1671)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(975642), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The second row's middle button takes caption 1033853 here in place of 982093,
                ' with the same ConstantHashValue(2072) that the first row's middle button passes
                ' in this Case.
                items(ConstantHashValue(1672)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1033853), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(2072), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1673)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982217), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1674)) = panel.FormatRaw(StringTable.GetText(982324))
                ' The lone button between the groups keeps the first Case's arguments. labelWidth
                ' here is this Case's own local, again set from ConstantHashValue(137).
                items(ConstantHashValue(1675)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982301), StringTable.GetText(982485), ConstantHashValue(25), ConstantHashValue(824), labelWidth, ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim rangeText As String = StringTable.GetText(982474)
                items(ConstantHashValue(1676)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(982693), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), rangeText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1678)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1679)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1680)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982768), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1681)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1033259), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(2072), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1682)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985245), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim limitText As String = StringTable.GetText(985222)
                ' The menus at items(ConstantHashValue(1683)) and (1691) keep the first Case's
                ' arguments. In this Case they differ from the first Case only through the
                ' position values they read at call time, which follow from the changed buttons
                ' before them.
                items(ConstantHashValue(1683)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985441), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1685)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985410), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), limitText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1686)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1687)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1688)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985506), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The fourth row's middle button uses caption 1033424 in place of 985472. Together
                ' with 1044409, 1033853 and 1033259 above, these are the four captions that set
                ' this Case's rows apart.
                items(ConstantHashValue(1689)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1033424), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(2072), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1690)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985568), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1691)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1009692), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1692)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(931822), ConstantHashValue(0), ConstantHashValue(1693), ConstantHashValue(835), ConstantHashValue(136), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetPosition(ConstantHashValue(1543), ConstantHashValue(137))
                ' This FormatPlain fills items(ConstantHashValue(1694)), the slot that equals
                ' itemCount in the first Case. Here itemCount comes from (1814), so (1694) is no
                ' longer tied to the array bound and only has to stay within it.
                items(ConstantHashValue(1694)) = panel.FormatPlain(StringTable.GetText(929848))
                items(ConstantHashValue(1695)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(929951), StringTable.GetText(930044), ConstantHashValue(1696), ConstantHashValue(881), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(_ButtonType.dtbk, StringTable.GetText(930009), StringTable.GetText(942433), ConstantHashValue(1697), ConstantHashValue(1698))
                ' The BuildAppendedButtonB call passes ConstantHashValue(2073) here instead of
                ' ConstantHashValue(885).
                items(ConstantHashValue(1699)) = panel.BuildAppendedButtonB(_ButtonType.menu, StringTable.GetText(942419), ConstantHashValue(0), ConstantHashValue(1700), ConstantHashValue(2073), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1701)) = panel.FormatPlain(StringTable.GetText(942527))
                ' The full button at items(ConstantHashValue(1273)) keeps texts 942482 and 942466
                ' in the first two Cases. The SetPosition pair after it is the same in all four
                ' Cases.
                items(ConstantHashValue(1273)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(942482), StringTable.GetText(942466))
                panel.SetPosition(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(1702)) = panel.FormatPlain(StringTable.GetText(942724))
                ' This label uses text 1021938 and ConstantHashValue(979), unlike the first Case.
                items(ConstantHashValue(1703)) = panel.BuildLabelTextBasic(StringTable.GetText(1021938), ConstantHashValue(1), ConstantHashValue(979))
                ' The label at items(ConstantHashValue(1704)) is unchanged from the first Case. Of
                ' the first three labels built in this Case, it is the only one that keeps both
                ' its text and its third argument.
                items(ConstantHashValue(1704)) = panel.BuildLabelTextBasic(StringTable.GetText(942789), ConstantHashValue(1), ConstantHashValue(853))
                ' This label slot exists only in this Case; the other Cases leave
                ' items(ConstantHashValue(2074)) unassigned.
                items(ConstantHashValue(2074)) = panel.BuildLabelTextBasic(StringTable.GetText(1019944), ConstantHashValue(1), ConstantHashValue(2075))
                ' Same text as in the first Case, with ConstantHashValue(638) as the third
                ' argument.
                items(ConstantHashValue(1705)) = panel.BuildLabelTextBasic(StringTable.GetText(942884), ConstantHashValue(1), ConstantHashValue(638))
                ' The last two labels, 1001933 and 1002057 with ConstantHashValue(877) and (878),
                ' match the first Case. This run therefore has six labels here against five there.
                items(ConstantHashValue(1706)) = panel.BuildLabelTextBasic(StringTable.GetText(1001933), ConstantHashValue(1), ConstantHashValue(877))
                items(ConstantHashValue(1707)) = panel.BuildLabelTextBasic(StringTable.GetText(1002057), ConstantHashValue(1), ConstantHashValue(878))
                items(ConstantHashValue(1708)) = panel.TextHeadingA()
                panel.SetMargins(ConstantHashValue(708), ConstantHashValue(206))
                items(ConstantHashValue(2076)) = panel.MakeSubtitle(StringTable.GetText(1002201), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1711)) = panel.MakeSubtitle(StringTable.GetText(1002186), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This subtitle uses text 1022916 instead of 1000356.
                items(ConstantHashValue(1712)) = panel.MakeSubtitle(StringTable.GetText(1022916), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This fills the slot whose index equals itemCount for this Case. It is one of the
                ' two ConstantHashValue(2)-style subtitles and sits just before the ckre-caption
                ' subtitle.
                items(ConstantHashValue(1814)) = panel.MakeSubtitle(StringTable.GetText(1021163), ConstantHashValue(2), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' After the added subtitle at items(ConstantHashValue(1814)), the ckre-caption
                ' subtitle and the seven after it follow exactly as in the first Case, so this
                ' Case builds twelve subtitles.
                items(ConstantHashValue(1264)) = panel.MakeSubtitle(StringTable.GetText(942989), ConstantHashValue(2), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1713)) = panel.MakeSubtitle(StringTable.GetText(1000326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1714)) = panel.MakeSubtitle(StringTable.GetText(1000435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1715)) = panel.MakeSubtitle(StringTable.GetText(1000430), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1716)) = panel.MakeSubtitle(StringTable.GetText(1000405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1717)) = panel.MakeSubtitle(StringTable.GetText(1007311), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1718)) = panel.MakeSubtitle(StringTable.GetText(947239), ConstantHashValue(8), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1719)) = panel.MakeSubtitle(StringTable.GetText(947208), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetPageVisibility(ConstantHashValue(173), ConstantHashValue(338), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(1720)) = panel.FormatPlain(StringTable.GetText(947304))
                ' As in the first Case, both RestorePage calls below pair with this save.
                panel.SavePage()
                ' The first group's offsets have the same values as in the first Case. Only the
                ' heading and the nine indexed-button arguments change in this group.
                Dim groupOffset1 As Integer = ConstantHashValue(0)
                Dim textOffset1 As Integer = ConstantHashValue(261)
                ' The group headings in this Case pass ConstantHashValue(2077) as the third
                ' argument and use their own text ids.
                items(ConstantHashValue(1721)) = panel.BuildLabelTextBasic(StringTable.GetText(1033648), ConstantHashValue(1), ConstantHashValue(2077))
                ' The indexed-button arguments in all three groups differ from the other Cases, so
                ' rows cannot be copied between Cases unchanged.
                items(ConstantHashValue(1722)) = panel.BuildIndexedButtonOffset(ConstantHashValue(109), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1723)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1724)) = panel.BuildIndexedButtonOffset(ConstantHashValue(27), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1725)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1726)) = panel.BuildIndexedButtonOffset(ConstantHashValue(114), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1727)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1728)) = panel.BuildIndexedButtonOffset(ConstantHashValue(119), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1729)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                ' As in the first Case, the fifth row of this group is stored at
                ' items(ConstantHashValue(174)). Only its argument changes, here to
                ' ConstantHashValue(32).
                items(ConstantHashValue(174)) = panel.BuildIndexedButtonOffset(ConstantHashValue(32), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1730)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1731)) = panel.BuildIndexedButtonOffset(ConstantHashValue(33), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1732)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1733)) = panel.BuildIndexedButtonOffset(ConstantHashValue(94), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1734)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1735)) = panel.BuildIndexedButtonOffset(ConstantHashValue(5), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1736)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1737)) = panel.BuildIndexedButtonOffset(ConstantHashValue(97), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1738)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(507))
                Dim groupOffset2 As Integer = ConstantHashValue(160)
                Dim textOffset2 As Integer = ConstantHashValue(1739)
                ' The second group's heading passes ConstantHashValue(0) as the second argument,
                ' as in the first Case.
                items(ConstantHashValue(1740)) = panel.BuildLabelTextBasic(StringTable.GetText(1035131), ConstantHashValue(0), ConstantHashValue(2077))
                ' The second group's indexed buttons here pass ConstantHashValue(30), (102),
                ' (107), (9), (112), (10), (113), (19) and (20), in place of the first Case's
                ' list. The offsets, row height and labels are unchanged.
                items(ConstantHashValue(1741)) = panel.BuildIndexedButtonOffset(ConstantHashValue(30), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1742)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1743)) = panel.BuildIndexedButtonOffset(ConstantHashValue(102), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1744)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1745)) = panel.BuildIndexedButtonOffset(ConstantHashValue(107), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1746)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1747)) = panel.BuildIndexedButtonOffset(ConstantHashValue(9), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1748)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1749)) = panel.BuildIndexedButtonOffset(ConstantHashValue(112), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1750)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1751)) = panel.BuildIndexedButtonOffset(ConstantHashValue(10), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1752)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1753)) = panel.BuildIndexedButtonOffset(ConstantHashValue(113), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1754)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1755)) = panel.BuildIndexedButtonOffset(ConstantHashValue(19), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1756)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1757)) = panel.BuildIndexedButtonOffset(ConstantHashValue(20), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1758)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(945))
                Dim groupOffset3 As Integer = ConstantHashValue(1759)
                Dim textOffset3 As Integer = ConstantHashValue(1251)
                ' The third group's heading text 1042789 is specific to this Case.
                items(ConstantHashValue(1760)) = panel.BuildLabelTextBasic(StringTable.GetText(1042789), ConstantHashValue(0), ConstantHashValue(2077))
                ' The third group's arguments in this Case are ConstantHashValue(22), (23), (21),
                ' (147), (110), (213), (111), (118) and (108). The offsets, labels and row height
                ' match the first Case.
                items(ConstantHashValue(1761)) = panel.BuildIndexedButtonOffset(ConstantHashValue(22), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1762)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1763)) = panel.BuildIndexedButtonOffset(ConstantHashValue(23), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1764)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1765)) = panel.BuildIndexedButtonOffset(ConstantHashValue(21), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1766)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1767)) = panel.BuildIndexedButtonOffset(ConstantHashValue(147), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1768)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1769)) = panel.BuildIndexedButtonOffset(ConstantHashValue(110), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1770)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1771)) = panel.BuildIndexedButtonOffset(ConstantHashValue(213), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1772)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1773)) = panel.BuildIndexedButtonOffset(ConstantHashValue(111), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1774)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1775)) = panel.BuildIndexedButtonOffset(ConstantHashValue(118), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1776)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1777)) = panel.BuildIndexedButtonOffset(ConstantHashValue(108), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1778)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                ' From this SetRowHeight through the usbk button, this Case matches the first
                ' except that FormatDefault moves to items(ConstantHashValue(2628)). The sized
                ' labels keep the first Case's texts.
                panel.SetRowHeight(ConstantHashValue(108))
                items(ConstantHashValue(1779)) = panel.BuildLabelSizedSimple(StringTable.GetText(932468), ConstantHashValue(0))
                items(ConstantHashValue(1780)) = panel.BuildSpacer(ConstantHashValue(4))
                items(ConstantHashValue(1781)) = panel.BuildLabelSizedSimple(StringTable.GetText(931601), ConstantHashValue(0))
                items(ConstantHashValue(1782)) = panel.BuildLabelSizedSimple(StringTable.GetText(904929), ConstantHashValue(0))
                items(ConstantHashValue(1783)) = panel.BuildLabelSizedSimple(StringTable.GetText(905017), ConstantHashValue(0))
                items(ConstantHashValue(1784)) = panel.BuildLabelSizedSimple(StringTable.GetText(905056), ConstantHashValue(0))
                items(ConstantHashValue(1785)) = panel.BuildLabelSizedSimple(StringTable.GetText(903250), ConstantHashValue(0))
                items(ConstantHashValue(1786)) = panel.BuildLabelSizedSimple(StringTable.GetText(903506), ConstantHashValue(0))
                items(ConstantHashValue(1787)) = panel.BuildLabelSizedSimple(StringTable.GetText(903589), ConstantHashValue(0))
                items(ConstantHashValue(1788)) = panel.BuildLabelSizedSimple(StringTable.GetText(903554), ConstantHashValue(0))
                items(ConstantHashValue(1789)) = panel.BuildLabelSizedSimple(StringTable.GetText(903622), ConstantHashValue(0))
                panel.SetPosition(ConstantHashValue(37), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(903696))
                items(ConstantHashValue(191)) = panel.BuildLabelTextBasic(StringTable.GetText(903850), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(208))
                panel.PushIndent()
                items(ConstantHashValue(208)) = panel.BuildSeparator()
                panel.PopIndent()
                items(ConstantHashValue(1790)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault is stored at ConstantHashValue(2628) here, not
                ' ConstantHashValue(2626).
                items(ConstantHashValue(2628)) = panel.FormatDefault()
                items(ConstantHashValue(65)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingB()
                items(ConstantHashValue(109)) = panel.MakeHeader(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeHeader(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(261)) = panel.MakeHeader(StringTable.GetText(904109), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeHeader(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeHeader(StringTable.GetText(908514), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(448)) = panel.MakeHeader(StringTable.GetText(907282), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(1003292))
                ' The usbk button and the metrics set up below match the first Case, and
                ' LayoutPanelA gets the same first argument. It still sees this Case's own array,
                ' in which items(ConstantHashValue(2074)), (1814) and (2628) are filled and (2626)
                ' is not.
                items(ConstantHashValue(120)) = panel.BuildFullButtonHeight(_ButtonType.usbk, StringTable.GetText(1003390), StringTable.GetText(1003357), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                Dim metrics As PanelLayoutHelper.StyleMetrics
                metrics.Offset2 = ConstantHashValue(258)
                metrics.Offset3 = ConstantHashValue(170)
                ' LayoutPanelA gets the same first argument, ConstantHashValue(2627), as in the
                ' first Case. It sees only the slots assigned above.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(2627), metrics, items, panel, ConstantHashValue(116))
                panel.SetPosition(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                items(ConstantHashValue(27)) = panel.MakeFooter(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(904109), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(1001795))
                ' SavePage, the margins ConstantHashValue(89) and (309), RestorePage and
                ' LayoutColumns all match the first Case here. Within the margin span, only the
                ' first and fourth button captions differ.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                ' The first and fourth buttons of this group use text ids 1037511 and 1037889,
                ' which are specific to this Case.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1037511), StringTable.GetText(942989))
                items(ConstantHashValue(115)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031266), StringTable.GetText(904015))
                items(ConstantHashValue(60)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031356), StringTable.GetText(903923))
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1037889), StringTable.GetText(1031458))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(19), ConstantHashValue(309))
                ' The three closing buttons after LayoutColumns have the same texts as in the
                ' first Case, and items(ConstantHashValue(58)) is again the last assignment.
                items(ConstantHashValue(57)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1022037), StringTable.GetText(943075))
                items(ConstantHashValue(56)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1022502), StringTable.GetText(943067))
                items(ConstantHashValue(58)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1022620), StringTable.GetText(949264))

            ' This Case follows the first Case's sequence with a different title head and tail. It
            ' adds a third namo range button and the plain text at items(ConstantHashValue(21)),
            ' and builds its menu from three blocks. It uses other texts in the sized labels,
            ' headers and closing buttons, gives LayoutPanelA a different first argument, changes
            ' the positions and margins around the footers, and adds the closing button at
            ' items(ConstantHashValue(2079)).
            Case ConstantHashValue(2021)
                ' The title and the opening through InitPanel match the first Case. The first
                ' difference in build order is the title head and tail below.
                title = StringTable.GetText(904815)
                ' itemCount comes from ConstantHashValue(2079), the same argument as the closing
                ' button slot items(ConstantHashValue(2079)). That button is the last statement in
                ' this Case.
                itemCount = ConstantHashValue(2079)
                ' With itemCount taken from ConstantHashValue(2079), this ReDim must leave room
                ' for items(ConstantHashValue(2079)), (2065) and (21), slots that only the last
                ' two Cases fill. Any of them past the bound would throw when it is assigned.
                ReDim items(itemCount + ConstantHashValue(1) - 1)
                Dim labelWidth As Integer = ConstantHashValue(137)
                Dim panelWidth As Integer = ConstantHashValue(1105)
                Dim rightLeft As Integer = panelWidth + ConstantHashValue(306)
                panel.InitPanel(panelWidth, ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
                ' The title head and tail ids here are shared with the ConstantHashValue(988)
                ' Case; the middle id 986278 is shared by all four Cases.
                Dim titleHead As String = StringTable.GetText(1038114)
                Dim titleTail As String = StringTable.GetText(1038199)
                Dim titleText As String = titleHead & StringTable.GetText(986278) & titleTail
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1631), panel.FormatTitle(titleText, ""), ConstantHashValue(137))
                items(ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(986260))
                ' This plain text slot is filled only in the last two Cases.
                items(ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(1038152))
                items(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(986327))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(_RangeType.daty, StringTable.GetText(903923), StringTable.GetText(986408), ConstantHashValue(174), ConstantHashValue(946))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(_RangeType.datr, StringTable.GetText(904015), StringTable.GetText(986385), ConstantHashValue(43), ConstantHashValue(944))
                items(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(986735))
                ' The ckre button passes ConstantHashValue(932) as its last argument here and in
                ' the next Case, instead of ConstantHashValue(1632).
                items(ConstantHashValue(13)) = panel.BuildRangeButton(_RangeType.ckre, StringTable.GetText(942989), StringTable.GetText(942976), ConstantHashValue(330), ConstantHashValue(932))
                items(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(942980))
                items(ConstantHashValue(48)) = panel.BuildToolButtonBasic(_ToolButton.btm8)
                ' Both namo buttons here take second text 1036764, where the first Case gives them
                ' 943079 and 949301. The first keeps its ConstantHashValue(2063) ending; the
                ' second ends in (2064).
                items(ConstantHashValue(2)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943075), StringTable.GetText(1036764), ConstantHashValue(299), ConstantHashValue(2063))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943067), StringTable.GetText(1036764), ConstantHashValue(180), ConstantHashValue(2064))
                ' This namo button exists only in the last two Cases. Its slot
                ' items(ConstantHashValue(2065)) stays Nothing in the first two.
                items(ConstantHashValue(2065)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(1036888), StringTable.GetText(1036958), ConstantHashValue(180), ConstantHashValue(2066))
                ' The nazh button is the same as in the ConstantHashValue(2618) Case, and here it
                ' follows three namo buttons instead of two.
                items(ConstantHashValue(4)) = panel.BuildRangeButton(_RangeType.nazh, StringTable.GetText(949264), StringTable.GetText(949268), ConstantHashValue(180), ConstantHashValue(2067))
                Dim leftOffset As Integer = panelWidth + ConstantHashValue(112)
                Dim rightOffset As Integer = panelWidth + ConstantHashValue(316)
                items(ConstantHashValue(1636)) = panel.FormatPlain(StringTable.GetText(949258))
                items(ConstantHashValue(1637)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949249), StringTable.GetText(948544), ConstantHashValue(1638), ConstantHashValue(1115), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim menuWidth As Integer = ConstantHashValue(71)
                items(ConstantHashValue(1639)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(948546), ConstantHashValue(0), ConstantHashValue(1640), ConstantHashValue(1113), ConstantHashValue(71), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(948612), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1641)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949035), StringTable.GetText(949007), ConstantHashValue(1642), ConstantHashValue(1112), menuWidth, ConstantHashValue(108), panel.CurrentTop - ConstantHashValue(4), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1643)) = panel.FormatPlain(StringTable.GetText(981171))
                items(ConstantHashValue(1644)) = panel.FormatRaw(StringTable.GetText(981758))
                Dim part1 As String = StringTable.GetText(981707) & StringTable.GetText(981868) & StringTable.GetText(980015)
                Dim part2 As String = StringTable.GetText(980032) & StringTable.GetText(980581) & StringTable.GetText(980762)
                Dim part3 As String = StringTable.GetText(966725) & StringTable.GetText(966860) & StringTable.GetText(973954)
                Dim part4 As String = StringTable.GetText(974101) & StringTable.GetText(974245) & StringTable.GetText(974361)
                Dim part5 As String = StringTable.GetText(974506) & StringTable.GetText(972847) & StringTable.GetText(972991)
                Dim part6 As String = StringTable.GetText(973006) & StringTable.GetText(973147) & StringTable.GetText(973308)
                Dim part7 As String = StringTable.GetText(973334) & StringTable.GetText(973495) & StringTable.GetText(973512)
                Dim part8 As String = StringTable.GetText(973667) & StringTable.GetText(973700) & StringTable.GetText(971813)
                Dim part9 As String = StringTable.GetText(971931) & StringTable.GetText(972074) & StringTable.GetText(972111)
                Dim item1 As String = StringTable.GetText(970873)
                ' Only item1, item4 and item7 are read, so menuText here holds three blocks
                ' instead of nine.
                Dim item4 As String = StringTable.GetText(952311)
                Dim item7 As String = StringTable.GetText(950506)
                Dim menuText As String = ""
                ' The three blocks are appended in the order part1, part4, part7. Each keeps the
                ' same closing text id it has in the nine-block version.
                menuText = menuText & part1 & item1 & StringTable.GetText(950702)
                ' For example, if every lookup returned one character, each part would be three
                ' characters long and each block five. menuText would then be 15 characters long
                ' here, against 45 in the first two Cases.
                menuText = menuText & part4 & item4 & StringTable.GetText(975273)
                menuText = menuText & part7 & item7 & StringTable.GetText(946237)
                ' The menu gets the three-block text, and its ConstantHashValue arguments (1798,
                ' 700, 85) differ from the first two Cases.
                items(ConstantHashValue(1645)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(946983), ConstantHashValue(0), ConstantHashValue(1798), ConstantHashValue(700), ConstantHashValue(85), ConstantHashValue(0), ConstantHashValue(0), menuText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu passes ConstantHashValue(2068), ConstantHashValue(2069) and
                ' ConstantHashValue(42). The next Case passes other values in the first two
                ' positions.
                items(ConstantHashValue(670)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2068), ConstantHashValue(2069), ConstantHashValue(42), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The second 938178 menu keeps ConstantHashValue(125) in its sixth position as in
                ' the first two Cases, but its fourth and fifth arguments become (2070) and
                ' (1131). The next Case uses the same three values.
                items(ConstantHashValue(1649)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2070), ConstantHashValue(1131), ConstantHashValue(125), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu passes ConstantHashValue(708) where the first two Cases pass
                ' ConstantHashValue(316).
                items(ConstantHashValue(1652)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(960561), ConstantHashValue(0), ConstantHashValue(1653), ConstantHashValue(857), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(960637), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1654)) = panel.FormatRaw(StringTable.GetText(960692))
                items(ConstantHashValue(1655)) = panel.FormatRaw(StringTable.GetText(960692))
                Dim choiceText As String = StringTable.GetText(960649)
                ' From the first group menu through the menu at items(ConstantHashValue(1692)),
                ' this Case repeats the first Case's arguments and texts exactly. Any difference
                ' in that stretch comes only from the panel state left by the items built before
                ' it.
                items(ConstantHashValue(1656)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(952170), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), choiceText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1658)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1660)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                Dim optionWidth As Integer = ConstantHashValue(136)
                items(ConstantHashValue(1662)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1007554), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim choiceWidth As Integer = ConstantHashValue(136)
                items(ConstantHashValue(1664)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005716), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1666)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005805), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim baseText As String = StringTable.GetText(1024812)
                items(ConstantHashValue(1668)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1024939), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), baseText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1669)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1670)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1671)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(975642), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1672)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982093), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1673)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982217), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1674)) = panel.FormatRaw(StringTable.GetText(982324))
                items(ConstantHashValue(1675)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982301), StringTable.GetText(982485), ConstantHashValue(25), ConstantHashValue(824), labelWidth, ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim rangeText As String = StringTable.GetText(982474)
                items(ConstantHashValue(1676)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(982693), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), rangeText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1678)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1679)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1680)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982768), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1681)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(986705), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1682)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985245), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim limitText As String = StringTable.GetText(985222)
                items(ConstantHashValue(1683)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985441), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1685)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985410), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), limitText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1686)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1687)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1688)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985506), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1689)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985472), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1690)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985568), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1691)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1009692), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1692)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(931822), ConstantHashValue(0), ConstantHashValue(1693), ConstantHashValue(835), ConstantHashValue(136), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' SetPosition uses ConstantHashValue(476) here, not ConstantHashValue(1543).
                panel.SetPosition(ConstantHashValue(476), ConstantHashValue(137))
                ' The SetPosition above uses ConstantHashValue(476), so this FormatPlain and the
                ' three buttons after it are built after a different SetPosition than in the first
                ' two Cases. Their own arguments are unchanged.
                items(ConstantHashValue(1694)) = panel.FormatPlain(StringTable.GetText(929848))
                items(ConstantHashValue(1695)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(929951), StringTable.GetText(930044), ConstantHashValue(1696), ConstantHashValue(881), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(_ButtonType.dtbk, StringTable.GetText(930009), StringTable.GetText(942433), ConstantHashValue(1697), ConstantHashValue(1698))
                ' The BuildAppendedButtonB menu here passes ConstantHashValue(885), the first
                ' Case's value, not the (2073) of the ConstantHashValue(2618) Case.
                items(ConstantHashValue(1699)) = panel.BuildAppendedButtonB(_ButtonType.menu, StringTable.GetText(942419), ConstantHashValue(0), ConstantHashValue(1700), ConstantHashValue(885), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1701)) = panel.FormatPlain(StringTable.GetText(942527))
                ' This button uses text ids 1062305 and 1062274, which the next Case shares.
                items(ConstantHashValue(1273)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1062305), StringTable.GetText(1062274))
                panel.SetPosition(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(1702)) = panel.FormatPlain(StringTable.GetText(942724))
                ' The five labels and the eleven subtitles that follow match the first Case
                ' exactly. Neither of the ConstantHashValue(2618) Case's extra slots, (2074) and
                ' (1814), is filled here.
                items(ConstantHashValue(1703)) = panel.BuildLabelTextBasic(StringTable.GetText(942823), ConstantHashValue(1), ConstantHashValue(852))
                items(ConstantHashValue(1704)) = panel.BuildLabelTextBasic(StringTable.GetText(942789), ConstantHashValue(1), ConstantHashValue(853))
                items(ConstantHashValue(1705)) = panel.BuildLabelTextBasic(StringTable.GetText(942884), ConstantHashValue(1), ConstantHashValue(876))
                items(ConstantHashValue(1706)) = panel.BuildLabelTextBasic(StringTable.GetText(1001933), ConstantHashValue(1), ConstantHashValue(877))
                items(ConstantHashValue(1707)) = panel.BuildLabelTextBasic(StringTable.GetText(1002057), ConstantHashValue(1), ConstantHashValue(878))
                items(ConstantHashValue(1708)) = panel.TextHeadingA()
                panel.SetMargins(ConstantHashValue(708), ConstantHashValue(206))
                items(ConstantHashValue(2076)) = panel.MakeSubtitle(StringTable.GetText(1002201), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1711)) = panel.MakeSubtitle(StringTable.GetText(1002186), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1712)) = panel.MakeSubtitle(StringTable.GetText(1000356), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1264)) = panel.MakeSubtitle(StringTable.GetText(942989), ConstantHashValue(2), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1713)) = panel.MakeSubtitle(StringTable.GetText(1000326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1714)) = panel.MakeSubtitle(StringTable.GetText(1000435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1715)) = panel.MakeSubtitle(StringTable.GetText(1000430), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1716)) = panel.MakeSubtitle(StringTable.GetText(1000405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1717)) = panel.MakeSubtitle(StringTable.GetText(1007311), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1718)) = panel.MakeSubtitle(StringTable.GetText(947239), ConstantHashValue(8), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1719)) = panel.MakeSubtitle(StringTable.GetText(947208), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetPageVisibility(ConstantHashValue(173), ConstantHashValue(338), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(1720)) = panel.FormatPlain(StringTable.GetText(947304))
                ' The three check groups below repeat the first Case's headings, offsets, row
                ' heights and indexed-button arguments exactly. Only the ConstantHashValue(2618)
                ' Case uses other values there.
                panel.SavePage()
                Dim groupOffset1 As Integer = ConstantHashValue(0)
                Dim textOffset1 As Integer = ConstantHashValue(261)
                items(ConstantHashValue(1721)) = panel.BuildLabelTextBasic(StringTable.GetText(948089), ConstantHashValue(1), ConstantHashValue(903))
                items(ConstantHashValue(1722)) = panel.BuildIndexedButtonOffset(ConstantHashValue(121), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1723)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1724)) = panel.BuildIndexedButtonOffset(ConstantHashValue(65), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1725)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1726)) = panel.BuildIndexedButtonOffset(ConstantHashValue(41), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1727)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1728)) = panel.BuildIndexedButtonOffset(ConstantHashValue(120), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1729)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(174)) = panel.BuildIndexedButtonOffset(ConstantHashValue(86), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1730)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1731)) = panel.BuildIndexedButtonOffset(ConstantHashValue(87), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1732)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1733)) = panel.BuildIndexedButtonOffset(ConstantHashValue(88), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1734)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1735)) = panel.BuildIndexedButtonOffset(ConstantHashValue(66), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1736)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1737)) = panel.BuildIndexedButtonOffset(ConstantHashValue(458), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1738)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(507))
                Dim groupOffset2 As Integer = ConstantHashValue(160)
                Dim textOffset2 As Integer = ConstantHashValue(1739)
                items(ConstantHashValue(1740)) = panel.BuildLabelTextBasic(StringTable.GetText(948060), ConstantHashValue(0), ConstantHashValue(903))
                items(ConstantHashValue(1741)) = panel.BuildIndexedButtonOffset(ConstantHashValue(1), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1742)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1743)) = panel.BuildIndexedButtonOffset(ConstantHashValue(2), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1744)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1745)) = panel.BuildIndexedButtonOffset(ConstantHashValue(12), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1746)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1747)) = panel.BuildIndexedButtonOffset(ConstantHashValue(7), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1748)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1749)) = panel.BuildIndexedButtonOffset(ConstantHashValue(15), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1750)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1751)) = panel.BuildIndexedButtonOffset(ConstantHashValue(8), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1752)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1753)) = panel.BuildIndexedButtonOffset(ConstantHashValue(6), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1754)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1755)) = panel.BuildIndexedButtonOffset(ConstantHashValue(24), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1756)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1757)) = panel.BuildIndexedButtonOffset(ConstantHashValue(25), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1758)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(945))
                Dim groupOffset3 As Integer = ConstantHashValue(1759)
                Dim textOffset3 As Integer = ConstantHashValue(1251)
                items(ConstantHashValue(1760)) = panel.BuildLabelTextBasic(StringTable.GetText(943016), ConstantHashValue(0), ConstantHashValue(903))
                items(ConstantHashValue(1761)) = panel.BuildIndexedButtonOffset(ConstantHashValue(4), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1762)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1763)) = panel.BuildIndexedButtonOffset(ConstantHashValue(3), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1764)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1765)) = panel.BuildIndexedButtonOffset(ConstantHashValue(31), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1766)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1767)) = panel.BuildIndexedButtonOffset(ConstantHashValue(48), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1768)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1769)) = panel.BuildIndexedButtonOffset(ConstantHashValue(18), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1770)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1771)) = panel.BuildIndexedButtonOffset(ConstantHashValue(67), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1772)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1773)) = panel.BuildIndexedButtonOffset(ConstantHashValue(26), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1774)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1775)) = panel.BuildIndexedButtonOffset(ConstantHashValue(68), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1776)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1777)) = panel.BuildIndexedButtonOffset(ConstantHashValue(64), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1778)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                panel.SetRowHeight(ConstantHashValue(108))
                items(ConstantHashValue(1779)) = panel.BuildLabelSizedSimple(StringTable.GetText(932468), ConstantHashValue(0))
                items(ConstantHashValue(1780)) = panel.BuildSpacer(ConstantHashValue(4))
                ' Three of the sized labels in the last two Cases (1052312, 1052511, 1050809) use
                ' other text ids than the first two Cases.
                items(ConstantHashValue(1781)) = panel.BuildLabelSizedSimple(StringTable.GetText(1052312), ConstantHashValue(0))
                items(ConstantHashValue(1782)) = panel.BuildLabelSizedSimple(StringTable.GetText(904929), ConstantHashValue(0))
                items(ConstantHashValue(1783)) = panel.BuildLabelSizedSimple(StringTable.GetText(905017), ConstantHashValue(0))
                items(ConstantHashValue(1784)) = panel.BuildLabelSizedSimple(StringTable.GetText(1052511), ConstantHashValue(0))
                items(ConstantHashValue(1785)) = panel.BuildLabelSizedSimple(StringTable.GetText(903250), ConstantHashValue(0))
                items(ConstantHashValue(1786)) = panel.BuildLabelSizedSimple(StringTable.GetText(903506), ConstantHashValue(0))
                items(ConstantHashValue(1787)) = panel.BuildLabelSizedSimple(StringTable.GetText(1050809), ConstantHashValue(0))
                items(ConstantHashValue(1788)) = panel.BuildLabelSizedSimple(StringTable.GetText(903554), ConstantHashValue(0))
                items(ConstantHashValue(1789)) = panel.BuildLabelSizedSimple(StringTable.GetText(903622), ConstantHashValue(0))
                panel.SetPosition(ConstantHashValue(37), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(903696))
                items(ConstantHashValue(191)) = panel.BuildLabelTextBasic(StringTable.GetText(903850), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(208))
                panel.PushIndent()
                items(ConstantHashValue(208)) = panel.BuildSeparator()
                panel.PopIndent()
                items(ConstantHashValue(1790)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(2626)) = panel.FormatDefault()
                items(ConstantHashValue(65)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingB()
                items(ConstantHashValue(109)) = panel.MakeHeader(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeHeader(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This header and the footer at items(ConstantHashValue(43)) both use text
                ' 1051192. Change both if they must stay alike.
                items(ConstantHashValue(261)) = panel.MakeHeader(StringTable.GetText(1051192), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeHeader(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeHeader(StringTable.GetText(908514), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(448)) = panel.MakeHeader(StringTable.GetText(907282), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(1003292))
                ' When LayoutPanelA runs in this Case, items(ConstantHashValue(21)) and (2065) are
                ' filled and items(ConstantHashValue(2079)) is not. The button for that slot is
                ' built only after LayoutColumns, at the end of the Case.
                items(ConstantHashValue(120)) = panel.BuildFullButtonHeight(_ButtonType.usbk, StringTable.GetText(1003390), StringTable.GetText(1003357), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                Dim metrics As PanelLayoutHelper.StyleMetrics
                metrics.Offset2 = ConstantHashValue(258)
                metrics.Offset3 = ConstantHashValue(170)
                ' LayoutPanelA gets ConstantHashValue(2078) as its first argument in this Case.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(2078), metrics, items, panel, ConstantHashValue(116))
                ' After LayoutPanelA, SetPosition uses ConstantHashValue(37), the same pair passed
                ' before the label block above.
                panel.SetPosition(ConstantHashValue(37), ConstantHashValue(206))
                ' TextHeadingE and the footers are built after SetPosition(ConstantHashValue(37),
                ' ConstantHashValue(206)) here, so they follow a different position than in the
                ' first two Cases. Their own arguments are unchanged apart from the third footer's
                ' text.
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                items(ConstantHashValue(27)) = panel.MakeFooter(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(1051192), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(1001795))
                ' The margin span here holds the same four slots as in the first Case, with
                ' ConstantHashValue(141) as the first margin. The fourth button's caption,
                ' 1050266, belongs to this Case alone.
                panel.SavePage()
                ' The margins here use ConstantHashValue(141) instead of ConstantHashValue(89).
                panel.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1024974), StringTable.GetText(942989))
                items(ConstantHashValue(115)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031266), StringTable.GetText(904015))
                items(ConstantHashValue(60)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031356), StringTable.GetText(903923))
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1050266), StringTable.GetText(1031458))
                panel.RestorePage()
                ' LayoutColumns gets ConstantHashValue(398) and ConstantHashValue(108) in the last
                ' two Cases, and four buttons follow instead of three.
                panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(108), ConstantHashValue(309))
                ' The two closing buttons before the added one take new captions, 1050372 and
                ' 1054766, but keep the namo captions 943075 and 943067 as their second texts.
                items(ConstantHashValue(57)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1050372), StringTable.GetText(943075))
                items(ConstantHashValue(56)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1054766), StringTable.GetText(943067))
                ' This fills the slot whose index equals itemCount. It is built between the two
                ' namo-caption buttons and the nazh-caption button.
                items(ConstantHashValue(2079)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1054948), StringTable.GetText(1055000))
                ' The nazh-caption button is the last statement here, as in every Case, now with
                ' caption 1055070 in place of 1022620. Its second text remains the nazh caption
                ' 949264.
                items(ConstantHashValue(58)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1055070), StringTable.GetText(949264))

            ' This Case matches the ConstantHashValue(2021) Case except for a few texts and
            ' arguments: the second and third namo range buttons, one menu, the third header and
            ' footer text, the LayoutPanelA argument, and two closing buttons.
            Case ConstantHashValue(988)
                ' This Case's opening through the title cell is identical to the
                ' ConstantHashValue(2021) Case. That includes the title head 1038114, the tail
                ' 1038199 and the extra plain text at items(ConstantHashValue(21)).
                title = StringTable.GetText(904815)
                ' itemCount uses the same ConstantHashValue(2079) as the previous Case. The
                ' closing button at items(ConstantHashValue(2079)) fills the matching slot.
                itemCount = ConstantHashValue(2079)
                ' itemCount is again ConstantHashValue(2079), so the array here has the same bound
                ' as in the previous Case. This Case fills the same set of slots as that one, so
                ' any slot that fits there fits here too.
                ReDim items(itemCount + ConstantHashValue(1) - 1)
                Dim labelWidth As Integer = ConstantHashValue(137)
                Dim panelWidth As Integer = ConstantHashValue(1105)
                Dim rightLeft As Integer = panelWidth + ConstantHashValue(306)
                panel.InitPanel(panelWidth, ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
                Dim titleHead As String = StringTable.GetText(1038114)
                Dim titleTail As String = StringTable.GetText(1038199)
                Dim titleText As String = titleHead & StringTable.GetText(986278) & titleTail
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1631), panel.FormatTitle(titleText, ""), ConstantHashValue(137))
                items(ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(986260))
                items(ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(1038152))
                items(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(986327))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(_RangeType.daty, StringTable.GetText(903923), StringTable.GetText(986408), ConstantHashValue(174), ConstantHashValue(946))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(_RangeType.datr, StringTable.GetText(904015), StringTable.GetText(986385), ConstantHashValue(43), ConstantHashValue(944))
                items(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(986735))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(_RangeType.ckre, StringTable.GetText(942989), StringTable.GetText(942976), ConstantHashValue(330), ConstantHashValue(932))
                items(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(942980))
                items(ConstantHashValue(48)) = panel.BuildToolButtonBasic(_ToolButton.btm8)
                ' The first namo button is identical to the previous Case's, with second text
                ' 1036764 and ConstantHashValue(2063). Only the second and third namo buttons
                ' change.
                items(ConstantHashValue(2)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943075), StringTable.GetText(1036764), ConstantHashValue(299), ConstantHashValue(2063))
                ' This namo button uses text 949301 and ConstantHashValue(2080), where the
                ' previous Case uses 1036764 and ConstantHashValue(2064).
                items(ConstantHashValue(12)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(943067), StringTable.GetText(949301), ConstantHashValue(180), ConstantHashValue(2080))
                ' The third namo button uses caption 1055736 and ConstantHashValue(2081). The
                ' second text id 1036958 matches the previous Case.
                items(ConstantHashValue(2065)) = panel.BuildRangeButton(_RangeType.namo, StringTable.GetText(1055736), StringTable.GetText(1036958), ConstantHashValue(180), ConstantHashValue(2081))
                ' The nazh button keeps the previous Case's arguments, including
                ' ConstantHashValue(2067), which three of the four Cases share.
                items(ConstantHashValue(4)) = panel.BuildRangeButton(_RangeType.nazh, StringTable.GetText(949264), StringTable.GetText(949268), ConstantHashValue(180), ConstantHashValue(2067))
                Dim leftOffset As Integer = panelWidth + ConstantHashValue(112)
                Dim rightOffset As Integer = panelWidth + ConstantHashValue(316)
                items(ConstantHashValue(1636)) = panel.FormatPlain(StringTable.GetText(949258))
                items(ConstantHashValue(1637)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949249), StringTable.GetText(948544), ConstantHashValue(1638), ConstantHashValue(1115), ConstantHashValue(206), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim menuWidth As Integer = ConstantHashValue(71)
                items(ConstantHashValue(1639)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(948546), ConstantHashValue(0), ConstantHashValue(1640), ConstantHashValue(1113), ConstantHashValue(71), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(948612), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1641)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(949035), StringTable.GetText(949007), ConstantHashValue(1642), ConstantHashValue(1112), menuWidth, ConstantHashValue(108), panel.CurrentTop - ConstantHashValue(4), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1643)) = panel.FormatPlain(StringTable.GetText(981171))
                items(ConstantHashValue(1644)) = panel.FormatRaw(StringTable.GetText(981758))
                Dim part1 As String = StringTable.GetText(981707) & StringTable.GetText(981868) & StringTable.GetText(980015)
                Dim part2 As String = StringTable.GetText(980032) & StringTable.GetText(980581) & StringTable.GetText(980762)
                Dim part3 As String = StringTable.GetText(966725) & StringTable.GetText(966860) & StringTable.GetText(973954)
                Dim part4 As String = StringTable.GetText(974101) & StringTable.GetText(974245) & StringTable.GetText(974361)
                Dim part5 As String = StringTable.GetText(974506) & StringTable.GetText(972847) & StringTable.GetText(972991)
                Dim part6 As String = StringTable.GetText(973006) & StringTable.GetText(973147) & StringTable.GetText(973308)
                Dim part7 As String = StringTable.GetText(973334) & StringTable.GetText(973495) & StringTable.GetText(973512)
                Dim part8 As String = StringTable.GetText(973667) & StringTable.GetText(973700) & StringTable.GetText(971813)
                Dim part9 As String = StringTable.GetText(971931) & StringTable.GetText(972074) & StringTable.GetText(972111)
                Dim item1 As String = StringTable.GetText(970873)
                Dim item4 As String = StringTable.GetText(952311)
                Dim item7 As String = StringTable.GetText(950506)
                Dim menuText As String = ""
                menuText = menuText & part1 & item1 & StringTable.GetText(950702)
                menuText = menuText & part4 & item4 & StringTable.GetText(975273)
                menuText = menuText & part7 & item7 & StringTable.GetText(946237)
                ' As in the previous Case, the menu gets only the three-block text.
                items(ConstantHashValue(1645)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(946983), ConstantHashValue(0), ConstantHashValue(1798), ConstantHashValue(700), ConstantHashValue(85), ConstantHashValue(0), ConstantHashValue(0), menuText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This menu passes ConstantHashValue(2082) and ConstantHashValue(2083) instead of
                ' ConstantHashValue(2068) and ConstantHashValue(2069).
                items(ConstantHashValue(670)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2082), ConstantHashValue(2083), ConstantHashValue(42), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This second 938178 menu is identical to the previous Case's, with
                ' ConstantHashValue(2070), (1131) and (125). Only its sibling above changed.
                items(ConstantHashValue(1649)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(938178), ConstantHashValue(0), ConstantHashValue(2070), ConstantHashValue(1131), ConstantHashValue(125), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1652)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(960561), ConstantHashValue(0), ConstantHashValue(1653), ConstantHashValue(857), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(0), StringTable.GetText(960637), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1654)) = panel.FormatRaw(StringTable.GetText(960692))
                items(ConstantHashValue(1655)) = panel.FormatRaw(StringTable.GetText(960692))
                Dim choiceText As String = StringTable.GetText(960649)
                items(ConstantHashValue(1656)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(952170), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), choiceText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1658)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1660)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                Dim optionWidth As Integer = ConstantHashValue(136)
                items(ConstantHashValue(1662)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1007554), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim choiceWidth As Integer = ConstantHashValue(136)
                items(ConstantHashValue(1664)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005716), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1666)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(1005805), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim baseText As String = StringTable.GetText(1024812)
                items(ConstantHashValue(1668)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1024939), ConstantHashValue(1), ConstantHashValue(1657), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), baseText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1669)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1670)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1671)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(975642), StringTable.GetText(982115), ConstantHashValue(1663), ConstantHashValue(940), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1672)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982093), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1673)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982217), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1674)) = panel.FormatRaw(StringTable.GetText(982324))
                items(ConstantHashValue(1675)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982301), StringTable.GetText(982485), ConstantHashValue(25), ConstantHashValue(824), labelWidth, ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim rangeText As String = StringTable.GetText(982474)
                items(ConstantHashValue(1676)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(982693), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), rangeText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1678)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1679)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1680)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982768), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1681)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(986705), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1682)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985245), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Dim limitText As String = StringTable.GetText(985222)
                items(ConstantHashValue(1683)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985441), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1685)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(985410), ConstantHashValue(1), ConstantHashValue(1677), ConstantHashValue(826), ConstantHashValue(728), ConstantHashValue(0), ConstantHashValue(0), limitText, ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PushIndent()
                items(ConstantHashValue(1686)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982669), StringTable.GetText(949268), ConstantHashValue(1659), ConstantHashValue(167), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1687)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(982657), StringTable.GetText(949268), ConstantHashValue(1661), ConstantHashValue(1135), ConstantHashValue(137), rightLeft, ConstantHashValue(88), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.PopIndent()
                items(ConstantHashValue(1688)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985506), StringTable.GetText(982820), ConstantHashValue(1663), ConstantHashValue(344), optionWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1689)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985472), StringTable.GetText(982227), ConstantHashValue(1665), ConstantHashValue(1132), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1690)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(985568), "", ConstantHashValue(1667), ConstantHashValue(1137), choiceWidth, panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1691)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(1009692), ConstantHashValue(0), ConstantHashValue(1684), ConstantHashValue(1143), ConstantHashValue(338), panel.CurrentLeft, panel.CurrentTop, "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1692)) = panel.BuildAppendedButtonA(_ButtonType.menu, StringTable.GetText(931822), ConstantHashValue(0), ConstantHashValue(1693), ConstantHashValue(835), ConstantHashValue(136), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' SetPosition keeps ConstantHashValue(476) as in the previous Case. The four items
                ' after it are unchanged, including the BuildAppendedButtonB menu with (885) and
                ' the full button with 1062305 and 1062274.
                panel.SetPosition(ConstantHashValue(476), ConstantHashValue(137))
                items(ConstantHashValue(1694)) = panel.FormatPlain(StringTable.GetText(929848))
                items(ConstantHashValue(1695)) = panel.BuildButtonAppend(_ButtonType.dtbk, StringTable.GetText(929951), StringTable.GetText(930044), ConstantHashValue(1696), ConstantHashValue(881), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(_ButtonType.dtbk, StringTable.GetText(930009), StringTable.GetText(942433), ConstantHashValue(1697), ConstantHashValue(1698))
                items(ConstantHashValue(1699)) = panel.BuildAppendedButtonB(_ButtonType.menu, StringTable.GetText(942419), ConstantHashValue(0), ConstantHashValue(1700), ConstantHashValue(885), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1701)) = panel.FormatPlain(StringTable.GetText(942527))
                items(ConstantHashValue(1273)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1062305), StringTable.GetText(1062274))
                panel.SetPosition(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(1702)) = panel.FormatPlain(StringTable.GetText(942724))
                items(ConstantHashValue(1703)) = panel.BuildLabelTextBasic(StringTable.GetText(942823), ConstantHashValue(1), ConstantHashValue(852))
                items(ConstantHashValue(1704)) = panel.BuildLabelTextBasic(StringTable.GetText(942789), ConstantHashValue(1), ConstantHashValue(853))
                items(ConstantHashValue(1705)) = panel.BuildLabelTextBasic(StringTable.GetText(942884), ConstantHashValue(1), ConstantHashValue(876))
                items(ConstantHashValue(1706)) = panel.BuildLabelTextBasic(StringTable.GetText(1001933), ConstantHashValue(1), ConstantHashValue(877))
                items(ConstantHashValue(1707)) = panel.BuildLabelTextBasic(StringTable.GetText(1002057), ConstantHashValue(1), ConstantHashValue(878))
                items(ConstantHashValue(1708)) = panel.TextHeadingA()
                panel.SetMargins(ConstantHashValue(708), ConstantHashValue(206))
                items(ConstantHashValue(2076)) = panel.MakeSubtitle(StringTable.GetText(1002201), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1711)) = panel.MakeSubtitle(StringTable.GetText(1002186), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1712)) = panel.MakeSubtitle(StringTable.GetText(1000356), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1264)) = panel.MakeSubtitle(StringTable.GetText(942989), ConstantHashValue(2), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1713)) = panel.MakeSubtitle(StringTable.GetText(1000326), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1714)) = panel.MakeSubtitle(StringTable.GetText(1000435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1715)) = panel.MakeSubtitle(StringTable.GetText(1000430), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1716)) = panel.MakeSubtitle(StringTable.GetText(1000405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1717)) = panel.MakeSubtitle(StringTable.GetText(1007311), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1718)) = panel.MakeSubtitle(StringTable.GetText(947239), ConstantHashValue(8), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1719)) = panel.MakeSubtitle(StringTable.GetText(947208), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1710), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetPageVisibility(ConstantHashValue(173), ConstantHashValue(338), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(1720)) = panel.FormatPlain(StringTable.GetText(947304))
                ' As in every Case, both RestorePage calls below pair with this save.
                panel.SavePage()
                Dim groupOffset1 As Integer = ConstantHashValue(0)
                Dim textOffset1 As Integer = ConstantHashValue(261)
                ' The three check groups here repeat the first and previous Cases exactly. They
                ' start from the SavePage above with the same headings, offsets, row heights and
                ' arguments.
                items(ConstantHashValue(1721)) = panel.BuildLabelTextBasic(StringTable.GetText(948089), ConstantHashValue(1), ConstantHashValue(903))
                items(ConstantHashValue(1722)) = panel.BuildIndexedButtonOffset(ConstantHashValue(121), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1723)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1724)) = panel.BuildIndexedButtonOffset(ConstantHashValue(65), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1725)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1726)) = panel.BuildIndexedButtonOffset(ConstantHashValue(41), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1727)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1728)) = panel.BuildIndexedButtonOffset(ConstantHashValue(120), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1729)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(174)) = panel.BuildIndexedButtonOffset(ConstantHashValue(86), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1730)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1731)) = panel.BuildIndexedButtonOffset(ConstantHashValue(87), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1732)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1733)) = panel.BuildIndexedButtonOffset(ConstantHashValue(88), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1734)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1735)) = panel.BuildIndexedButtonOffset(ConstantHashValue(66), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1736)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                items(ConstantHashValue(1737)) = panel.BuildIndexedButtonOffset(ConstantHashValue(458), groupOffset1)
                panel.PushIndent()
                items(ConstantHashValue(1738)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset1)
                panel.PopIndent()
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(507))
                Dim groupOffset2 As Integer = ConstantHashValue(160)
                Dim textOffset2 As Integer = ConstantHashValue(1739)
                items(ConstantHashValue(1740)) = panel.BuildLabelTextBasic(StringTable.GetText(948060), ConstantHashValue(0), ConstantHashValue(903))
                items(ConstantHashValue(1741)) = panel.BuildIndexedButtonOffset(ConstantHashValue(1), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1742)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1743)) = panel.BuildIndexedButtonOffset(ConstantHashValue(2), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1744)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1745)) = panel.BuildIndexedButtonOffset(ConstantHashValue(12), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1746)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1747)) = panel.BuildIndexedButtonOffset(ConstantHashValue(7), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1748)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1749)) = panel.BuildIndexedButtonOffset(ConstantHashValue(15), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1750)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1751)) = panel.BuildIndexedButtonOffset(ConstantHashValue(8), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1752)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1753)) = panel.BuildIndexedButtonOffset(ConstantHashValue(6), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1754)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1755)) = panel.BuildIndexedButtonOffset(ConstantHashValue(24), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1756)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                items(ConstantHashValue(1757)) = panel.BuildIndexedButtonOffset(ConstantHashValue(25), groupOffset2)
                panel.PushIndent()
                items(ConstantHashValue(1758)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset2)
                panel.PopIndent()
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(945))
                Dim groupOffset3 As Integer = ConstantHashValue(1759)
                Dim textOffset3 As Integer = ConstantHashValue(1251)
                items(ConstantHashValue(1760)) = panel.BuildLabelTextBasic(StringTable.GetText(943016), ConstantHashValue(0), ConstantHashValue(903))
                items(ConstantHashValue(1761)) = panel.BuildIndexedButtonOffset(ConstantHashValue(4), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1762)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1763)) = panel.BuildIndexedButtonOffset(ConstantHashValue(3), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1764)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1765)) = panel.BuildIndexedButtonOffset(ConstantHashValue(31), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1766)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1767)) = panel.BuildIndexedButtonOffset(ConstantHashValue(48), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1768)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1769)) = panel.BuildIndexedButtonOffset(ConstantHashValue(18), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1770)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1771)) = panel.BuildIndexedButtonOffset(ConstantHashValue(67), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1772)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1773)) = panel.BuildIndexedButtonOffset(ConstantHashValue(26), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1774)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1775)) = panel.BuildIndexedButtonOffset(ConstantHashValue(68), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1776)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                items(ConstantHashValue(1777)) = panel.BuildIndexedButtonOffset(ConstantHashValue(64), groupOffset3)
                panel.PushIndent()
                items(ConstantHashValue(1778)) = panel.BuildLabelTextOffset(StringTable.GetText(904951), ConstantHashValue(0), ConstantHashValue(970), textOffset3)
                panel.PopIndent()
                ' From this SetRowHeight through the usbk button, this Case repeats the previous
                ' one except for the third header's text. The sized labels keep 1052312, 1052511
                ' and 1050809.
                panel.SetRowHeight(ConstantHashValue(108))
                items(ConstantHashValue(1779)) = panel.BuildLabelSizedSimple(StringTable.GetText(932468), ConstantHashValue(0))
                items(ConstantHashValue(1780)) = panel.BuildSpacer(ConstantHashValue(4))
                items(ConstantHashValue(1781)) = panel.BuildLabelSizedSimple(StringTable.GetText(1052312), ConstantHashValue(0))
                items(ConstantHashValue(1782)) = panel.BuildLabelSizedSimple(StringTable.GetText(904929), ConstantHashValue(0))
                items(ConstantHashValue(1783)) = panel.BuildLabelSizedSimple(StringTable.GetText(905017), ConstantHashValue(0))
                items(ConstantHashValue(1784)) = panel.BuildLabelSizedSimple(StringTable.GetText(1052511), ConstantHashValue(0))
                items(ConstantHashValue(1785)) = panel.BuildLabelSizedSimple(StringTable.GetText(903250), ConstantHashValue(0))
                items(ConstantHashValue(1786)) = panel.BuildLabelSizedSimple(StringTable.GetText(903506), ConstantHashValue(0))
                items(ConstantHashValue(1787)) = panel.BuildLabelSizedSimple(StringTable.GetText(1050809), ConstantHashValue(0))
                items(ConstantHashValue(1788)) = panel.BuildLabelSizedSimple(StringTable.GetText(903554), ConstantHashValue(0))
                items(ConstantHashValue(1789)) = panel.BuildLabelSizedSimple(StringTable.GetText(903622), ConstantHashValue(0))
                panel.SetPosition(ConstantHashValue(37), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(903696))
                items(ConstantHashValue(191)) = panel.BuildLabelTextBasic(StringTable.GetText(903850), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(208))
                panel.PushIndent()
                items(ConstantHashValue(208)) = panel.BuildSeparator()
                panel.PopIndent()
                items(ConstantHashValue(1790)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(2626)) = panel.FormatDefault()
                items(ConstantHashValue(65)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingB()
                items(ConstantHashValue(109)) = panel.MakeHeader(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeHeader(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This header and the footer at items(ConstantHashValue(43)) both use text 1081176
                ' in this Case.
                items(ConstantHashValue(261)) = panel.MakeHeader(StringTable.GetText(1081176), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeHeader(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeHeader(StringTable.GetText(908514), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(448)) = panel.MakeHeader(StringTable.GetText(907282), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(1791), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(1003292))
                items(ConstantHashValue(120)) = panel.BuildFullButtonHeight(_ButtonType.usbk, StringTable.GetText(1003390), StringTable.GetText(1003357), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' metrics is set up exactly as in the other Cases. Among the values passed
                ' directly, only the first argument makes this LayoutPanelA call differ from the
                ' previous Case's.
                Dim metrics As PanelLayoutHelper.StyleMetrics
                metrics.Offset2 = ConstantHashValue(258)
                metrics.Offset3 = ConstantHashValue(170)
                ' LayoutPanelA gets ConstantHashValue(2084) as its first argument here. It sees
                ' only the slots assigned above.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(2084), metrics, items, panel, ConstantHashValue(116))
                ' SetPosition after LayoutPanelA uses ConstantHashValue(37), as in the previous
                ' Case. The footers then differ from that Case only in the third footer's text,
                ' 1081176.
                panel.SetPosition(ConstantHashValue(37), ConstantHashValue(206))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                items(ConstantHashValue(27)) = panel.MakeFooter(StringTable.GetText(903923), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetText(904015), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetText(1081176), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetText(908440), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(1001795))
                ' The SavePage, margin and RestorePage span matches the previous Case, with
                ' ConstantHashValue(141) as the first margin. Within it, only the fourth button's
                ' caption changes.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1024974), StringTable.GetText(942989))
                items(ConstantHashValue(115)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031266), StringTable.GetText(904015))
                items(ConstantHashValue(60)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1031356), StringTable.GetText(903923))
                ' The fourth button of this group uses text 1080299, specific to this Case.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1080299), StringTable.GetText(1031458))
                panel.RestorePage()
                ' LayoutColumns receives ConstantHashValue(398), (108) and (309), as in the
                ' previous Case. The first two closing buttons after it keep that Case's texts.
                panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(108), ConstantHashValue(309))
                items(ConstantHashValue(57)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1050372), StringTable.GetText(943075))
                items(ConstantHashValue(56)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1054766), StringTable.GetText(943067))
                ' This fills the slot whose index equals itemCount, with text ids 1078768 and
                ' 1078739 that only this Case uses.
                items(ConstantHashValue(2079)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1078768), StringTable.GetText(1078739))
                ' The Case ends with the nazh-caption button in slot ConstantHashValue(58),
                ' matching the previous Case's last statement. The Sub then returns with items
                ' sized from ConstantHashValue(2079).
                items(ConstantHashValue(58)) = panel.BuildFullButtonBasic(_ButtonType.dtbk, StringTable.GetText(1055070), StringTable.GetText(949264))

        End Select

    End Sub

End Module
