Imports PASS_2025.Enums
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Holds only BuildMenu, with one case per screen. Each case is a long list of element builds
''' stored into slots numbered by ConstantHashValue. Slot numbers mean different things in different
''' cases: for example, items(ConstantHashValue(23)) is a heading in Case 0 but a plain text in Case
''' 6. Compare the cases before reusing an index in any of them.
''' </summary>
Module MenuScreens
    ''' <summary>
    ''' Fills the outputs for one screen. When the offset matches a case, title and upperBound are
    ''' overwritten and items is replaced by a new array sized from upperBound. panel is then driven
    ''' through page, margin, column and group calls, interleaved with the element builds in a fixed
    ''' order. The whole effect depends on which case runs, because each case is a separate
    ''' straight-line sequence with no shared helper.
    ''' </summary>
    Public Sub BuildMenu(ByRef menuId As Integer, ByRef title As String, ByRef upperBound As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' joined and the parts are reused for each join within a case. Every join assigns all the
        ' parts it reads immediately before it, so no value carries over from an earlier join or
        ' an earlier call.
        Dim joined, part1, part2, part3, part4, part5 As String
        ' The case number is menuId minus ConstantHashValue(691). A menuId equal to
        ' ConstantHashValue(691) selects Case 0, and one that is nine above it selects Case 9.
        ' There is no Case Else, so any other difference returns with title, upperBound, items and
        ' panel exactly as the caller passed them. menuId itself is read here and never written
        ' back, even though it is ByRef.
        Select Case menuId - ConstantHashValue(691)
            ' Case 0 is the reference screen for Cases 1 to 5. Its steps run in a fixed order. It
            ' sets page visibility and builds the header cell, two text boxes, and the plain texts
            ' with typed, full-size and range buttons. Next come a spacer and label, the page
            ' size, the group list, LayoutWithStyle and the five heading builds. Then two columns
            ' of titles, LayoutGridC, a second page call, two columns of footers and two columns
            ' of basic buttons. Cases 1 to 5 keep this order and differ only in arguments or in a
            ' few added or missing slots.
            Case 0
                ' Every case sets the same title string. Only the slot contents and the panel
                ' calls distinguish one screen from another.
                title = GetString(1765555)
                ' The same expression, ConstantHashValue(664), is used below as the index of a
                ' FormatPlain slot. The top slot of the new array is therefore assigned in this
                ' case, not left as Nothing.
                upperBound = ConstantHashValue(664)
                ' ReDim without Preserve drops whatever the caller's array held. Because items is
                ' ByRef, the caller receives a new array of upperBound + 1 slots, indexed 0 to
                ' upperBound. Every slot this case does not assign stays Nothing. Any index
                ' expression below that evaluates above upperBound throws
                ' IndexOutOfRangeException, so a new slot needs a bound that covers it.
                ReDim items(upperBound)
                ' The first argument differs per case: ConstantHashValue(659) in Cases 0, 1 and 9,
                ' ConstantHashValue(364) in Cases 2 and 3, and ConstantHashValue(350) in Cases 6
                ' to 8. Cases 4 and 5 call SetPageLayout here instead.
                panel.SetPageVisibility(ConstantHashValue(659), ConstantHashValue(160), True)
                ' part1 and part2 feed the two-part join just below. part3 to part5 have not been
                ' assigned yet in this call, but nothing reads them until the four-part join
                ' further down assigns all four of its parts first.
                part1 = GetString(1765647)
                ' The same two keys, GetString(1765647) and GetString(1765723), feed this join in
                ' Cases 0 to 5. Cases 6 to 9 build the first slot from a single looked-up string
                ' and never assign part1 or part2 at all.
                part2 = GetString(1765723)
                ' With parts A and B and separator S from GetString(1765709), joined is A & S & B.
                ' The & operator treats a Nothing part as an empty string, so a part that comes
                ' back as Nothing leaves the separator in place rather than throwing.
                joined = part1 & GetString(1765709) & part2
                ' FormatText is evaluated first, as an argument, and its result becomes the third
                ' argument of FormatCellWithValue. Cases 0 to 5 build this first slot identically.
                ' Case 9 passes ConstantHashValue(2) first and takes its text from a single string
                ' with no join.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1011), panel.FormatText(joined, ""), ConstantHashValue(137))
                ' The two text boxes differ only in label and third argument:
                ' ConstantHashValue(161) here and ConstantHashValue(68) in the next slot. Every
                ' case except Case 9 builds both with these same arguments.
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' items(164) and items(166) keep the same slots in Cases 0 to 8, while most other
                ' slots move between Cases 0 to 5 and Cases 6 to 8. Code that reads a text box
                ' back from items can use these two indexes for every screen but Case 9, which
                ' does not assign them.
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Cases 0 to 3 and Cases 6 to 8 pass this same GetString(1760448). It is stored in
                ' items(113) here and in items(40) in Cases 6 to 8. Cases 4 and 5 keep items(113)
                ' but pass GetString(1814363) instead.
                items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1760448))
                ' CType from a number to _ButtonType does not check that the value is a defined
                ' member, so whatever ConstantHashValue(1) returns is passed on unchanged. The
                ' same holds for every CType to _RangeType in this method. The fifth argument
                ' differs per case: ConstantHashValue(380) here, ConstantHashValue(401) in Case 1,
                ' ConstantHashValue(403) in Case 2 and ConstantHashValue(2277) in Case 3. Cases 4
                ' and 5 do not build this slot.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760560), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(380), "", ConstantHashValue(141))
                ' This slot gets ConstantHashValue(1280), ConstantHashValue(1281) and
                ' ConstantHashValue(708) in Cases 0, 1 and 4. Cases 2, 3 and 5 pass
                ' ConstantHashValue(1513), ConstantHashValue(411) and ConstantHashValue(1290)
                ' instead.
                items(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760682), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(708))
                ' Cases 6 to 8 format this same GetString(1760980) into items(23). In Cases 0 to 5
                ' that slot receives TextHeadingC. A reader of items(23) therefore gets a
                ' different kind of element depending on which case filled the array.
                items(ConstantHashValue(9)) = panel.FormatPlain(GetString(1760980))
                ' GetString(1761083) goes to items(112) here and to items(35) in Cases 6 to 8.
                ' Case 9 does not format this string at all.
                items(ConstantHashValue(112)) = panel.FormatPlain(GetString(1761083))
                ' Cases 6 to 8 build this same range button, with identical type, strings and
                ' numbers, into items(25) instead of items(2). Its label GetString(1761067) is
                ' also the label of the first title, the first footer and the first basic button
                ' in Cases 0 to 8.
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                ' Cases 6 to 8 build this range button into items(24), with the same type and
                ' numbers but caption GetString(1827142) in place of GetString(1759474). Its
                ' label, GetString(1759371), is reused by the second title, the second footer and
                ' the second basic button in Cases 0 to 8.
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1759474), ConstantHashValue(43), ConstantHashValue(176))
                ' GetString(1759467) is also formatted in Case 9, into items(273). Cases 6 to 8 do
                ' not format this string.
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1759467))
                ' GetString(1759521) is the caption shared by items(7), items(15), items(24),
                ' items(25) and items(18) in Case 0. Cases 1 and 3 replace it only in items(24)
                ' and items(25). The fourth argument, ConstantHashValue(1282), is also the fourth
                ' argument of items(18).
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1759452), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(1283))
                ' The assignments from here to part4 overwrite part1 and part2, so the values used
                ' by the two-part join are gone once these four run. The same four keys are used
                ' in Cases 0 to 5, so the caption of items(518) is built from the same strings in
                ' all six.
                part1 = GetString(1759523)
                part2 = GetString(1759500)
                part3 = GetString(1759675)
                part4 = GetString(1759648)
                ' Four parts give three separators: A S B S C S D.
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4
                ' GetString(1759803) is placed in front of the whole joined text, not between
                ' parts. With prefix P the caption reads P A S B S C S D.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1759708), GetString(1759803) & joined, ConstantHashValue(264))
                ' items(499), items(13), items(14), items(519), items(398) and items(520) all take
                ' caption GetString(1759765) and fourth argument ConstantHashValue(330). Only
                ' their range type, label and last argument vary. The last argument is what
                ' separates pairs that are otherwise built alike.
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759790), GetString(1759765), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                ' Range type ConstantHashValue(458) is shared by items(499), items(13), items(14),
                ' items(398) and items(520). items(519) keeps the same caption and fourth argument
                ' but takes type ConstantHashValue(88).
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(646))
                ' Along with items(499), this is one of the two range buttons in this run that has
                ' no matching copy among the slots built after the five-part join.
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(1778337), GetString(1759765), ConstantHashValue(330), ConstantHashValue(672))
                ' Label GetString(1778306) is also the label of the fourth title, items(72), and
                ' of the fourth footer, items(657). Range type ConstantHashValue(648) and fourth
                ' argument ConstantHashValue(649) recur only in items(522).
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(650))
                ' All five part variables are assigned here before the five-part join reads them.
                ' part5 gets its first value in this call at this point, so no earlier join could
                ' have used it.
                part1 = GetString(1778380)
                part2 = GetString(1778457)
                part3 = GetString(1778442)
                part4 = GetString(1782296)
                part5 = GetString(1782283)
                ' Five parts give four separators. part5 is read only by this join, and parts one
                ' to four were reassigned just above, so none of them keep their values from the
                ' four-part join.
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4 & GetString(1765709) & part5
                ' items(152) and items(518) pass the same type ConstantHashValue(1), the same
                ' prefix GetString(1759803) and the same last argument ConstantHashValue(264).
                ' Only their label and the parts inside joined differ. Cases 6 to 9 build neither
                ' slot and never call BuildFullButtonSize.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1782398), GetString(1759803) & joined, ConstantHashValue(264))
                ' Built from exactly the same arguments as items(ConstantHashValue(13)) above. The
                ' next slot repeats items(ConstantHashValue(14)) the same way. The two after that
                ' repeat items(ConstantHashValue(17)) and items(ConstantHashValue(71)) but change
                ' the last argument.
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(652))
                ' GetString(1782409) is formatted here into items(32) and into items(190) in Cases
                ' 6 to 8, just before that case's FormatRaw. Case 9 does not use this string.
                items(ConstantHashValue(32)) = panel.FormatPlain(GetString(1782409))
                ' Cases 1 and 3 give this slot another label, caption and last argument. Cases 4
                ' and 5 also change its range type and third argument.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(1782405), GetString(1782476), ConstantHashValue(1018), ConstantHashValue(399))
                ' Built with the same arguments in Cases 0 to 5. Its fourth argument,
                ' ConstantHashValue(1016), is shared with items(24), which also uses range type
                ' ConstantHashValue(158).
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1782577), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(400))
                ' items(66) is the only typed button in Case 0 whose sixth argument is a looked-up
                ' string, GetString(1782621). items(6) and items(114) pass an empty string there.
                ' Cases 0 to 5 build it with identical arguments. In Case 9 the slot items(66)
                ' holds a title instead.
                items(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782653), ConstantHashValue(1), ConstantHashValue(1285), ConstantHashValue(1286), GetString(1782621), ConstantHashValue(708))
                ' items(24) and items(25) are the only BuildRangeButtonText calls. Both pass an
                ' empty sixth argument and ConstantHashValue(160) and ConstantHashValue(32). The
                ' last argument is ConstantHashValue(728) in Cases 0, 1, 4 and 5 and
                ' ConstantHashValue(708) in Cases 2 and 3.
                items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(158), _RangeType), GetString(1782599), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(1287), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(252), _RangeType), GetString(1772730), GetString(1759521), ConstantHashValue(1288), ConstantHashValue(382), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                ' In Cases 0 to 3 this is the only FormatRaw call. Cases 4 and 5 add two more, in
                ' items(805) and items(806). Each FormatRaw call takes a single string, as
                ' FormatPlain does.
                items(ConstantHashValue(739)) = panel.FormatRaw(GetString(1772743))
                ' The last argument is ConstantHashValue(387) in Cases 0, 1 and 4 and
                ' ConstantHashValue(2141) in Cases 2, 3 and 5.
                items(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(817), _RangeType), GetString(1777382), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(387))
                ' Cases 6 to 8 also call BuildSpacer with ConstantHashValue(632), into items(221),
                ' and add a second spacer with ConstantHashValue(4) in items(198). Case 9 builds
                ' no spacer.
                items(ConstantHashValue(147)) = panel.BuildSpacer(ConstantHashValue(632))
                ' Uses the same expression as upperBound, so this fills the top slot of the array.
                items(ConstantHashValue(664)) = panel.FormatPlain("")
                ' In Case 9, items(297) receives a FormatPlain result instead of a label. There
                ' ConstantHashValue(297) is also the first argument of the second button column's
                ' LayoutColumns call.
                items(ConstantHashValue(297)) = panel.BuildLabelPlain(GetString(1777356))
                ' Set after the spacer and label and before the group section. The same step uses
                ' ConstantHashValue(303) first in Cases 6 to 8 and ConstantHashValue(245) in Case
                ' 9.
                panel.SetPageSize(ConstantHashValue(98), ConstantHashValue(206))
                ' The same string, GetString(1777419), is formatted before the group section in
                ' every case. It goes into items(19) here, items(28) in Cases 6 to 8 and
                ' items(304) in Case 9.
                items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1777419))
                ' This label call, with GetString(1777626), ConstantHashValue(1) and
                ' ConstantHashValue(207), is identical in all ten cases and always fills items(3).
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                ' The argument is the same index expression as the slot that the group list fills
                ' just below. Every case keeps the two equal: ConstantHashValue(109) in Cases 0 to
                ' 5 and ConstantHashValue(16) in Cases 6 to 9. If the group list moves to another
                ' slot, change this argument with it.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                ' In every case, only BuildGroupList is called between BeginGroup and EndGroup.
                ' The label that refers to the group is built just before BeginGroup, outside the
                ' bracket.
                panel.BeginGroup()
                ' BuildGroupList takes no arguments here. The only link between the list and its
                ' label is the index that BuildLabelForIndex received just before BeginGroup.
                items(ConstantHashValue(109)) = panel.BuildGroupList()
                ' EndGroup comes directly after the single list build and before any layout call
                ' in all ten cases.
                panel.EndGroup()
                ' Only Indent is given a value before the layout call. No other member of metrics
                ' is assigned in this method.
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                ' The Indent value ConstantHashValue(338) is the same in Cases 0 to 5. Cases 6 to
                ' 9 never declare a LayoutMetrics and have no LayoutWithStyle step.
                metrics.Indent = ConstantHashValue(338)
                ' The layout runs on the array as it stands at this point. Slots assigned after
                ' this call, from items(ConstantHashValue(4)) on, have not yet been set by this
                ' method when it runs. Moving a build across this call therefore changes what the
                ' layout receives.
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                ' The five builds from here to TextHeadingC run in the same order in every case:
                ' BuildLabelA, BuildLabelC, FormatDefault, BuildLabelB, TextHeadingC. Only
                ' BuildLabelB keeps the same slot, items(27), in all ten cases. The other four
                ' move between case groups.
                items(ConstantHashValue(4)) = panel.BuildLabelA()
                ' Here ConstantHashValue(98) is a slot index, although the same expression was the
                ' first argument of SetPageSize earlier in this case. In Cases 6 to 8, items(98)
                ' holds the third title instead.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault takes no arguments. Its slot is items(448) in Cases 0 to 5, the
                ' top slot items(158) in Cases 6 and 7, items(158) in Case 8, and items(274) in
                ' Case 9.
                items(ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC goes to items(23) in Cases 0 to 5, items(105) in Cases 6 to 8 and
                ' items(136) in Case 9.
                items(ConstantHashValue(23)) = panel.TextHeadingC()
                ' This title block follows a fixed order: SavePage, margins, the first four
                ' titles, BackupPage, RestorePage, LayoutColumns, the next four titles, then
                ' RestoreBackup. The footer block below repeats the same order. Keep the calls in
                ' this sequence when adding or removing titles, so each SavePage still has its
                ' RestorePage and each BackupPage its RestoreBackup.
                panel.SavePage()
                ' These margins, ConstantHashValue(303) and ConstantHashValue(206), are set right
                ' after SavePage and before the first title. The footer block opens with the same
                ' pair in Cases 0 to 5.
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' The eight titles in this block use the same string keys, in the same order, as
                ' the eight footers further down. Each pair differs only in the fourth argument:
                ' ConstantHashValue(211) for a title and ConstantHashValue(219) for a footer.
                ' Changing one list without the other breaks that pairing.
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The four titles before the column split take GetString(1761067),
                ' GetString(1759371), GetString(1798019) and GetString(1778306). The first, second
                ' and fourth of these are also the labels of range buttons items(2), items(12) and
                ' items(71).
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Called after the first four titles and before RestorePage. Its partner is the
                ' RestoreBackup that closes the block after the second four titles.
                panel.BackupPage(True)
                ' RestorePage follows BackupPage directly, with no build between them, in both the
                ' title and footer blocks of Cases 0 to 5.
                panel.RestorePage()
                ' The third argument, ConstantHashValue(206), matches the second argument of the
                ' SetMargins call that opens this block. The footer block makes the same call with
                ' ConstantHashValue(353) in place of ConstantHashValue(953).
                panel.LayoutColumns(ConstantHashValue(953), ConstantHashValue(137), ConstantHashValue(206))
                ' The second column of titles starts here. GetString(1796140) also labels
                ' items(528), the fifth footer, and items(97), the first button of the second
                ' button column.
                items(ConstantHashValue(118)) = panel.MakeTitle(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' In Cases 0 to 5, GetString(1796131) is used only by this title and by the
                ' matching footer in items(43).
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' In Cases 0 to 5, GetString(1797019) likewise appears only in this title and in
                ' its footer, items(301).
                items(ConstantHashValue(111)) = panel.MakeTitle(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The last title reuses GetString(1777382), the label of range button items(18).
                items(ConstantHashValue(332)) = panel.MakeTitle(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                ' The same GetString(1796995) goes to items(215) in Cases 6 to 8 and to items(307)
                ' in Case 9. In Cases 6 to 8, items(21) holds the second footer instead, so this
                ' slot number cannot be carried across case groups.
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1796995))
                ' Built with identical arguments in every case: button type ConstantHashValue(12)
                ' and an empty second string.
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Six members are set before LayoutGridC, with the same values in Cases 0 to 5. No
                ' other member of style is assigned in this method.
                Dim style As PanelLayoutHelper.StyleMetrics
                style.Offset2 = ConstantHashValue(101)
                style.Offset3 = ConstantHashValue(146)
                style.Tint2 = ConstantHashValue(248)
                style.Tint3 = ConstantHashValue(251)
                style.Spacing = ConstantHashValue(214)
                style.Margin = ConstantHashValue(279)
                ' Runs after the titles and before the footers and buttons, so only the slots
                ' assigned above have been set by this method when it runs. Cases 0 to 3 pass
                ' ConstantHashValue(4060) first and Cases 4 and 5 pass ConstantHashValue(4064).
                ' The style values and the last two arguments are the same in all six cases.
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4060), style, items, panel, ConstantHashValue(85), ConstantHashValue(1))
                ' The second argument is the same ConstantHashValue(85) that was passed to
                ' LayoutGridC just above. Every case keeps the value given to the layout call
                ' equal to this page call's second argument.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                ' TextHeadingE fills items(64) in all ten cases. Each time it is built right after
                ' the page call that follows the last layout helper call.
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' The footer block repeats the title block's save, backup and restore order. Its
                ' column call takes ConstantHashValue(353) first.
                panel.SavePage()
                ' The footer block opens with the same margins as the title block,
                ' ConstantHashValue(303) and ConstantHashValue(206).
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' Every title and footer in all ten cases passes ConstantHashValue(15) and
                ' ConstantHashValue(210) as its second and third arguments and three
                ' ConstantHashValue(0) values last. The fourth argument is the only numeric
                ' difference between a title and its footer.
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' BackupPage is passed True here, as in every BackupPage and RestoreBackup call in
                ' this method.
                panel.BackupPage(True)
                panel.RestorePage()
                ' Same as the title block's column call except for the first argument,
                ' ConstantHashValue(353) instead of ConstantHashValue(953).
                panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(528)) = panel.MakeFooter(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeFooter(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Closes the footer block, pairing with the BackupPage called after the first four
                ' footers.
                panel.RestoreBackup(True)
                ' items(121) gets FormatPlain of GetString(1795263) in all ten cases, always
                ' directly before the SavePage that opens the button block.
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                ' The button block saves first and sets margins ConstantHashValue(89) and
                ' ConstantHashValue(309). Every button in Cases 0 to 8 passes ConstantHashValue(7)
                ' as its type and ConstantHashValue(223) as its last argument.
                panel.SavePage()
                ' ConstantHashValue(309), set here as the second margin, is passed again as the
                ' third LayoutColumns argument when the second button column starts.
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                ' The first two button labels reuse the strings of the range buttons items(2) and
                ' items(12), and of the first title and footer pair.
                items(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                ' GetString(1795555) and GetString(1795532) label this button here and items(56)
                ' in Cases 6 to 8, but there the number changes from ConstantHashValue(1023) to
                ' ConstantHashValue(875).
                items(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(1023), ConstantHashValue(223))
                ' These three labels repeat the labels of the range buttons items(13), items(14)
                ' and items(17), in the same order.
                items(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759878), GetString(1795616), ConstantHashValue(693), ConstantHashValue(223))
                items(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759994), GetString(1795619), ConstantHashValue(694), ConstantHashValue(223))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759987), GetString(1795622), ConstantHashValue(703), ConstantHashValue(223))
                ' The seventh button closes the first column. The next build lands after
                ' RestorePage and LayoutColumns, in the second column.
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795595), GetString(1795686), ConstantHashValue(704), ConstantHashValue(223))
                ' Pairs with the SavePage just before the first button column. There is no
                ' BackupPage in this block.
                panel.RestorePage()
                ' Starts the second button column. The third argument, ConstantHashValue(309),
                ' matches the second margin argument of this block.
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1796140), GetString(1795766), ConstantHashValue(1291), ConstantHashValue(223))
                items(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795756), GetString(1795744), ConstantHashValue(1292), ConstantHashValue(223))
                ' GetString(1795816) and GetString(1795895) are used by this button here and by
                ' items(85) in Case 6, where the number changes to ConstantHashValue(4075).
                items(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(1293), ConstantHashValue(223))
                ' Likewise, GetString(1795883) and GetString(1795877) go to items(57) in Case 6,
                ' with ConstantHashValue(4076) as the number.
                items(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(1294), ConstantHashValue(223))
                ' ConstantHashValue(4061) is the fourth argument of items(5) in all of Cases 0 to
                ' 5. Only the items(94) that follows varies within this column.
                items(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801378), GetString(1801466), ConstantHashValue(4061), ConstantHashValue(223))
                ' The fourth argument is ConstantHashValue(4062) in Cases 0, 2 and 3, and Case 1
                ' passes ConstantHashValue(4063).
                items(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801418), GetString(1801698), ConstantHashValue(4062), ConstantHashValue(223))

            ' Same body as Case 0 except in five places: the fifth argument of items(6); the
            ' label, caption and last argument of items(8); the third argument of items(24) and
            ' items(25); the fifth argument of items(25); and the fourth argument of items(94).
            ' Any change to the shared parts has to be made in Cases 0 to 3 alike.
            Case 1
                ' When the caller passes plain variables, title, upperBound and items are written
                ' through as each assignment runs. An exception from a later panel call therefore
                ' leaves the caller with the new title and the freshly sized array already in
                ' place.
                title = GetString(1765555)
                ' Cases 0 to 3 share this bound and fill the same set of slots, so slot numbers
                ' carry over among them unchanged. Cases 4 and 5 use ConstantHashValue(806), and
                ' their extra slots must each evaluate to no more than that bound.
                upperBound = ConstantHashValue(664)
                ' The caller's variable now refers to the new array. Any other reference to the
                ' old array still sees its old contents, because every write below goes to the new
                ' array only.
                ReDim items(upperBound)
                panel.SetPageVisibility(ConstantHashValue(659), ConstantHashValue(160), True)
                part1 = GetString(1765647)
                part2 = GetString(1765723)
                joined = part1 & GetString(1765709) & part2
                ' FormatText is called with an empty second argument in every call in this method.
                ' Its result is always passed straight on as an argument or held in a local, never
                ' stored in items by itself.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1011), panel.FormatText(joined, ""), ConstantHashValue(137))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1760448))
                ' The fifth argument is ConstantHashValue(401), where Case 0 passes
                ' ConstantHashValue(380).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760560), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(401), "", ConstantHashValue(141))
                ' From items(114) through items(32) this case matches Case 0 argument for
                ' argument. The next difference is items(8).
                items(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760682), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(708))
                items(ConstantHashValue(9)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(112)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1759474), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1759467))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1759452), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(1283))
                ' These four keys match Case 0, so no difference between Cases 0 and 1 comes from
                ' the text in joined.
                part1 = GetString(1759523)
                part2 = GetString(1759500)
                part3 = GetString(1759675)
                part4 = GetString(1759648)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1759708), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759790), GetString(1759765), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(1778337), GetString(1759765), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(650))
                part1 = GetString(1778380)
                part2 = GetString(1778457)
                part3 = GetString(1778442)
                part4 = GetString(1782296)
                part5 = GetString(1782283)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4 & GetString(1765709) & part5
                ' Both full-size buttons come out of the same part keys, separator and prefix in
                ' Cases 0 to 5, so their captions do not change between these cases.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1782398), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(32)) = panel.FormatPlain(GetString(1782409))
                ' Label, caption and last argument differ from Case 0. Case 3 uses the same three.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(1800583), GetString(1800749), ConstantHashValue(1018), ConstantHashValue(402))
                ' items(15) is unchanged from Case 0, even though items(8) just above changed.
                ' Only the three arguments of items(8) differ.
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1782577), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(400))
                items(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782653), ConstantHashValue(1), ConstantHashValue(1285), ConstantHashValue(1286), GetString(1782621), ConstantHashValue(708))
                ' The third argument, GetString(1800709), replaces Case 0's GetString(1759521)
                ' here and in items(25). Case 3 makes the same change.
                items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(158), _RangeType), GetString(1782599), GetString(1800709), ConstantHashValue(1016), ConstantHashValue(1287), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                ' The fifth argument, ConstantHashValue(396), appears in this case only.
                items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(252), _RangeType), GetString(1772730), GetString(1800709), ConstantHashValue(1288), ConstantHashValue(396), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                items(ConstantHashValue(739)) = panel.FormatRaw(GetString(1772743))
                ' items(18) ends with ConstantHashValue(387) here, as in Case 0.
                items(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(817), _RangeType), GetString(1777382), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(387))
                items(ConstantHashValue(147)) = panel.BuildSpacer(ConstantHashValue(632))
                items(ConstantHashValue(664)) = panel.FormatPlain("")
                items(ConstantHashValue(297)) = panel.BuildLabelPlain(GetString(1777356))
                ' The page size pair ConstantHashValue(98) and ConstantHashValue(206) is the same
                ' in Cases 0 to 5, and in each of them it comes after the spacer, the empty plain
                ' text and the label.
                panel.SetPageSize(ConstantHashValue(98), ConstantHashValue(206))
                items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                panel.BeginGroup()
                items(ConstantHashValue(109)) = panel.BuildGroupList()
                panel.EndGroup()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Indent = ConstantHashValue(338)
                ' LayoutWithStyle receives the array object itself, not a copy. Any element it
                ' writes is therefore visible to the builds that follow and to the caller, unless
                ' a later build overwrites that same index.
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                items(ConstantHashValue(4)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(23)) = panel.TextHeadingC()
                ' The title block here is identical to Case 0 in every argument. Cases 0 to 5
                ' never vary it, so a change to a title label must be repeated in all six.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(953), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(118)) = panel.MakeTitle(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeTitle(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(332)) = panel.MakeTitle(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' style is declared again in this case. Each Case block has its own scope, so the
                ' style and metrics declarations in different cases do not clash.
                Dim style As PanelLayoutHelper.StyleMetrics
                style.Offset2 = ConstantHashValue(101)
                style.Offset3 = ConstantHashValue(146)
                style.Tint2 = ConstantHashValue(248)
                style.Tint3 = ConstantHashValue(251)
                style.Spacing = ConstantHashValue(214)
                style.Margin = ConstantHashValue(279)
                ' The first argument is ConstantHashValue(4060), as in Cases 0, 2 and 3.
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4060), style, items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' The footer block matches Case 0 exactly, including both margin pairs and the
                ' column call.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(528)) = panel.MakeFooter(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeFooter(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(1023), ConstantHashValue(223))
                items(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759878), GetString(1795616), ConstantHashValue(693), ConstantHashValue(223))
                items(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759994), GetString(1795619), ConstantHashValue(694), ConstantHashValue(223))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759987), GetString(1795622), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795595), GetString(1795686), ConstantHashValue(704), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1796140), GetString(1795766), ConstantHashValue(1291), ConstantHashValue(223))
                items(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795756), GetString(1795744), ConstantHashValue(1292), ConstantHashValue(223))
                items(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(1293), ConstantHashValue(223))
                items(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(1294), ConstantHashValue(223))
                items(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801378), GetString(1801466), ConstantHashValue(4061), ConstantHashValue(223))
                ' The fourth argument is ConstantHashValue(4063). This is the only difference in
                ' the button block from Case 0.
                items(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801418), GetString(1801698), ConstantHashValue(4063), ConstantHashValue(223))

            ' Same body as Case 0 except in five places. SetPageVisibility takes
            ' ConstantHashValue(364) first. items(6) has its own label and fifth argument.
            ' items(114) uses ConstantHashValue(1513), ConstantHashValue(411) and
            ' ConstantHashValue(1290). items(24) and items(25) end with ConstantHashValue(708)
            ' instead of ConstantHashValue(728). items(18) ends with ConstantHashValue(2141).
            Case 2
                title = GetString(1765555)
                ' Case 2 fills exactly the slots Case 0 fills and changes only arguments, so the
                ' bound stays at ConstantHashValue(664).
                upperBound = ConstantHashValue(664)
                ReDim items(upperBound)
                ' The first argument, ConstantHashValue(364), is shared with Case 3 only.
                panel.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), True)
                part1 = GetString(1765647)
                part2 = GetString(1765723)
                joined = part1 & GetString(1765709) & part2
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1011), panel.FormatText(joined, ""), ConstantHashValue(137))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1760448))
                ' Has its own label and the fifth argument ConstantHashValue(403). Case 3 shares
                ' the label but passes ConstantHashValue(2277).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1798255), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(403), "", ConstantHashValue(141))
                ' These three values recur in Cases 3 and 5.
                items(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760682), ConstantHashValue(0), ConstantHashValue(1513), ConstantHashValue(411), "", ConstantHashValue(1290))
                ' From items(9) through items(66) this case matches Case 0 exactly. The next
                ' difference is the ConstantHashValue(708) ending of items(24).
                items(ConstantHashValue(9)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(112)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1759474), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1759467))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1759452), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(1283))
                part1 = GetString(1759523)
                part2 = GetString(1759500)
                part3 = GetString(1759675)
                part4 = GetString(1759648)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1759708), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759790), GetString(1759765), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(1778337), GetString(1759765), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(650))
                part1 = GetString(1778380)
                part2 = GetString(1778457)
                part3 = GetString(1778442)
                part4 = GetString(1782296)
                part5 = GetString(1782283)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4 & GetString(1765709) & part5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1782398), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(32)) = panel.FormatPlain(GetString(1782409))
                ' items(8) keeps Case 0's label, caption and ConstantHashValue(399) in this case.
                ' Within Cases 0 to 3, only Cases 1 and 3 change this slot.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(1782405), GetString(1782476), ConstantHashValue(1018), ConstantHashValue(399))
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1782577), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(400))
                ' ConstantHashValue(708) also ends items(114) in Cases 0, 1 and 4, and items(24)
                ' and items(25) in Cases 2 and 3.
                items(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782653), ConstantHashValue(1), ConstantHashValue(1285), ConstantHashValue(1286), GetString(1782621), ConstantHashValue(708))
                ' Ends with ConstantHashValue(708), as does items(25) below. Cases 0, 1, 4 and 5
                ' pass ConstantHashValue(728).
                items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(158), _RangeType), GetString(1782599), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(1287), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(708))
                ' items(25) keeps Case 0's third and fifth arguments, GetString(1759521) and
                ' ConstantHashValue(382). Only its last argument changes.
                items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(252), _RangeType), GetString(1772730), GetString(1759521), ConstantHashValue(1288), ConstantHashValue(382), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(708))
                items(ConstantHashValue(739)) = panel.FormatRaw(GetString(1772743))
                ' Ends with ConstantHashValue(2141), shared with Cases 3 and 5.
                items(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(817), _RangeType), GetString(1777382), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(2141))
                items(ConstantHashValue(147)) = panel.BuildSpacer(ConstantHashValue(632))
                ' As in Case 0, the empty FormatPlain fills the top slot, ConstantHashValue(664).
                ' Every other index used in this case must evaluate below it.
                items(ConstantHashValue(664)) = panel.FormatPlain("")
                items(ConstantHashValue(297)) = panel.BuildLabelPlain(GetString(1777356))
                panel.SetPageSize(ConstantHashValue(98), ConstantHashValue(206))
                items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                panel.BeginGroup()
                items(ConstantHashValue(109)) = panel.BuildGroupList()
                panel.EndGroup()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Indent = ConstantHashValue(338)
                ' Cases 0 to 5 all pass ConstantHashValue(1) first here. Case 9 does not call
                ' LayoutWithStyle; it calls LayoutDefault with ConstantHashValue(2) first.
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                items(ConstantHashValue(4)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(23)) = panel.TextHeadingC()
                ' From here to the end of the case, the title, grid, footer and button blocks
                ' repeat Case 0 argument for argument.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(953), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(118)) = panel.MakeTitle(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeTitle(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(332)) = panel.MakeTitle(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                Dim style As PanelLayoutHelper.StyleMetrics
                style.Offset2 = ConstantHashValue(101)
                style.Offset3 = ConstantHashValue(146)
                style.Tint2 = ConstantHashValue(248)
                style.Tint3 = ConstantHashValue(251)
                style.Spacing = ConstantHashValue(214)
                style.Margin = ConstantHashValue(279)
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4060), style, items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(528)) = panel.MakeFooter(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeFooter(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                ' The first button column is identical in Cases 0 to 5. Only the second column
                ' varies, in items(94) and in the extra items(454) of Cases 4 and 5.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(1023), ConstantHashValue(223))
                items(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759878), GetString(1795616), ConstantHashValue(693), ConstantHashValue(223))
                items(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759994), GetString(1795619), ConstantHashValue(694), ConstantHashValue(223))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759987), GetString(1795622), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795595), GetString(1795686), ConstantHashValue(704), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1796140), GetString(1795766), ConstantHashValue(1291), ConstantHashValue(223))
                items(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795756), GetString(1795744), ConstantHashValue(1292), ConstantHashValue(223))
                items(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(1293), ConstantHashValue(223))
                items(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(1294), ConstantHashValue(223))
                items(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801378), GetString(1801466), ConstantHashValue(4061), ConstantHashValue(223))
                items(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801418), GetString(1801698), ConstantHashValue(4062), ConstantHashValue(223))

            ' Takes from Case 2 the page visibility, items(114), items(18), the
            ' ConstantHashValue(708) endings and the label of items(6). Takes from Case 1 items(8)
            ' and the third argument of items(24) and items(25). items(25) keeps Case 0's fifth
            ' argument, ConstantHashValue(382), and items(6) has its own fifth argument,
            ' ConstantHashValue(2277).
            Case 3
                title = GetString(1765555)
                upperBound = ConstantHashValue(664)
                ReDim items(upperBound)
                panel.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), True)
                part1 = GetString(1765647)
                part2 = GetString(1765723)
                joined = part1 & GetString(1765709) & part2
                ' The header cell, the text boxes and items(113) match Cases 0 to 2 exactly. The
                ' first difference in Case 3 is items(6).
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1011), panel.FormatText(joined, ""), ConstantHashValue(137))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1760448))
                ' The fifth argument, ConstantHashValue(2277), appears in this case only.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1798255), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(2277), "", ConstantHashValue(141))
                items(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760682), ConstantHashValue(0), ConstantHashValue(1513), ConstantHashValue(411), "", ConstantHashValue(1290))
                items(ConstantHashValue(9)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(112)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1759474), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1759467))
                ' As in Case 0, items(7) keeps GetString(1759521) as its caption. Case 3's caption
                ' change reaches only items(24) and items(25).
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1759452), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(1283))
                part1 = GetString(1759523)
                part2 = GetString(1759500)
                part3 = GetString(1759675)
                part4 = GetString(1759648)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1759708), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759790), GetString(1759765), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(1778337), GetString(1759765), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(650))
                part1 = GetString(1778380)
                part2 = GetString(1778457)
                part3 = GetString(1778442)
                part4 = GetString(1782296)
                part5 = GetString(1782283)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4 & GetString(1765709) & part5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1782398), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(32)) = panel.FormatPlain(GetString(1782409))
                ' Same label, caption and last argument as Case 1.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(1800583), GetString(1800749), ConstantHashValue(1018), ConstantHashValue(402))
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1782577), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(400))
                items(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782653), ConstantHashValue(1), ConstantHashValue(1285), ConstantHashValue(1286), GetString(1782621), ConstantHashValue(708))
                ' This slot ends with ConstantHashValue(708) and uses caption GetString(1800709).
                ' That combination appears in Case 3 only: Case 1 pairs this caption with
                ' ConstantHashValue(728), and Case 2 pairs ConstantHashValue(708) with
                ' GetString(1759521).
                items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(158), _RangeType), GetString(1782599), GetString(1800709), ConstantHashValue(1016), ConstantHashValue(1287), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(708))
                ' Takes Case 1's third argument but keeps Case 0's fifth argument,
                ' ConstantHashValue(382).
                items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(252), _RangeType), GetString(1772730), GetString(1800709), ConstantHashValue(1288), ConstantHashValue(382), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(708))
                items(ConstantHashValue(739)) = panel.FormatRaw(GetString(1772743))
                items(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(817), _RangeType), GetString(1777382), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(2141))
                items(ConstantHashValue(147)) = panel.BuildSpacer(ConstantHashValue(632))
                items(ConstantHashValue(664)) = panel.FormatPlain("")
                items(ConstantHashValue(297)) = panel.BuildLabelPlain(GetString(1777356))
                panel.SetPageSize(ConstantHashValue(98), ConstantHashValue(206))
                items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                panel.BeginGroup()
                items(ConstantHashValue(109)) = panel.BuildGroupList()
                panel.EndGroup()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Indent = ConstantHashValue(338)
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                items(ConstantHashValue(4)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(23)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(953), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(118)) = panel.MakeTitle(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeTitle(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(332)) = panel.MakeTitle(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                Dim style As PanelLayoutHelper.StyleMetrics
                style.Offset2 = ConstantHashValue(101)
                style.Offset3 = ConstantHashValue(146)
                style.Tint2 = ConstantHashValue(248)
                style.Tint3 = ConstantHashValue(251)
                style.Spacing = ConstantHashValue(214)
                style.Margin = ConstantHashValue(279)
                ' ConstantHashValue(4060) is the first argument here, as in Cases 0 to 2. The grid
                ' step is otherwise identical across Cases 0 to 5.
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4060), style, items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(528)) = panel.MakeFooter(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeFooter(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(1023), ConstantHashValue(223))
                items(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759878), GetString(1795616), ConstantHashValue(693), ConstantHashValue(223))
                items(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759994), GetString(1795619), ConstantHashValue(694), ConstantHashValue(223))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759987), GetString(1795622), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795595), GetString(1795686), ConstantHashValue(704), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1796140), GetString(1795766), ConstantHashValue(1291), ConstantHashValue(223))
                items(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795756), GetString(1795744), ConstantHashValue(1292), ConstantHashValue(223))
                items(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(1293), ConstantHashValue(223))
                items(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(1294), ConstantHashValue(223))
                items(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801378), GetString(1801466), ConstantHashValue(4061), ConstantHashValue(223))
                ' Case 3's second button column ends as in Cases 0 and 2, with
                ' ConstantHashValue(4062) in items(94).
                items(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801418), GetString(1801698), ConstantHashValue(4062), ConstantHashValue(223))

            ' Built like Case 0 but with a larger array: upperBound is ConstantHashValue(806). The
            ' page is set through SetPageLayout with an extra ConstantHashValue(629), and there is
            ' no items(6). items(113) has another string. items(8) is rebuilt, and items(805),
            ' items(747) and items(806) are added around it. items(25) takes
            ' ConstantHashValue(2286) as its fifth argument. LayoutGridC takes
            ' ConstantHashValue(4064). The second button column gets a different items(94) and one
            ' more button.
            Case 4
                title = GetString(1765555)
                ' The larger bound is what lets items(805), items(747) and items(806) be stored.
                ' Each of those index expressions has to evaluate to at most
                ' ConstantHashValue(806), or its assignment throws IndexOutOfRangeException.
                upperBound = ConstantHashValue(806)
                ReDim items(upperBound)
                ' Takes ConstantHashValue(629) as an extra argument compared with the
                ' SetPageVisibility calls in Cases 0 to 3. Case 5 calls it the same way.
                panel.SetPageLayout(ConstantHashValue(659), ConstantHashValue(160), ConstantHashValue(629), True)
                part1 = GetString(1765647)
                part2 = GetString(1765723)
                joined = part1 & GetString(1765709) & part2
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1011), panel.FormatText(joined, ""), ConstantHashValue(137))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' The string differs from Cases 0 to 3. There is no items(6) after it in this
                ' case.
                items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1814363))
                items(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760682), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(708))
                ' From items(9) through items(32) this case matches Case 0 exactly.
                items(ConstantHashValue(9)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(112)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1759474), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1759467))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1759452), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(1283))
                part1 = GetString(1759523)
                part2 = GetString(1759500)
                part3 = GetString(1759675)
                part4 = GetString(1759648)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1759708), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759790), GetString(1759765), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(1778337), GetString(1759765), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(650))
                part1 = GetString(1778380)
                part2 = GetString(1778457)
                part3 = GetString(1778442)
                part4 = GetString(1782296)
                part5 = GetString(1782283)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4 & GetString(1765709) & part5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1782398), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(32)) = panel.FormatPlain(GetString(1782409))
                ' items(805) is a FormatRaw built only in Cases 4 and 5, right after items(32) and
                ' before items(8). Case 5 passes the same GetString(1811462).
                items(ConstantHashValue(805)) = panel.FormatRaw(GetString(1811462))
                ' The range type is ConstantHashValue(164) here, where Cases 0 to 3 use
                ' ConstantHashValue(203). Case 5 changes only the last argument, to
                ' ConstantHashValue(2300).
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(164), _RangeType), GetString(1810920), GetString(1811050), ConstantHashValue(2759), ConstantHashValue(2274))
                ' items(747) is built only in Cases 4 and 5. Range type ConstantHashValue(98),
                ' both strings and the fourth argument ConstantHashValue(2761) are shared by both
                ' cases.
                items(ConstantHashValue(747)) = panel.BuildRangeButton(CType(ConstantHashValue(98), _RangeType), GetString(1808443), GetString(1808414), ConstantHashValue(2761), ConstantHashValue(2283))
                ' Uses the same expression as upperBound, so this FormatRaw fills the top slot.
                items(ConstantHashValue(806)) = panel.FormatRaw(GetString(1808611))
                ' From items(15) on, the middle section returns to Case 0's arguments, except for
                ' the fifth argument of items(25).
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1782577), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(400))
                items(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782653), ConstantHashValue(1), ConstantHashValue(1285), ConstantHashValue(1286), GetString(1782621), ConstantHashValue(708))
                items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(158), _RangeType), GetString(1782599), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(1287), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                ' The fifth argument, ConstantHashValue(2286), is shared with Case 5 only.
                items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(252), _RangeType), GetString(1772730), GetString(1759521), ConstantHashValue(1288), ConstantHashValue(2286), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                items(ConstantHashValue(739)) = panel.FormatRaw(GetString(1772743))
                items(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(817), _RangeType), GetString(1777382), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(387))
                items(ConstantHashValue(147)) = panel.BuildSpacer(ConstantHashValue(632))
                ' items(664) keeps its empty FormatPlain from Case 0. In this case, however, the
                ' top slot is items(806), filled by the FormatRaw above.
                items(ConstantHashValue(664)) = panel.FormatPlain("")
                items(ConstantHashValue(297)) = panel.BuildLabelPlain(GetString(1777356))
                panel.SetPageSize(ConstantHashValue(98), ConstantHashValue(206))
                items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                panel.BeginGroup()
                items(ConstantHashValue(109)) = panel.BuildGroupList()
                panel.EndGroup()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Indent = ConstantHashValue(338)
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                items(ConstantHashValue(4)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(23)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(953), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(118)) = panel.MakeTitle(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeTitle(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(332)) = panel.MakeTitle(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                Dim style As PanelLayoutHelper.StyleMetrics
                style.Offset2 = ConstantHashValue(101)
                style.Offset3 = ConstantHashValue(146)
                style.Tint2 = ConstantHashValue(248)
                style.Tint3 = ConstantHashValue(251)
                style.Spacing = ConstantHashValue(214)
                style.Margin = ConstantHashValue(279)
                ' The first argument is ConstantHashValue(4064), where Cases 0 to 3 pass
                ' ConstantHashValue(4060).
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4064), style, items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(528)) = panel.MakeFooter(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeFooter(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(1023), ConstantHashValue(223))
                items(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759878), GetString(1795616), ConstantHashValue(693), ConstantHashValue(223))
                items(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759994), GetString(1795619), ConstantHashValue(694), ConstantHashValue(223))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759987), GetString(1795622), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795595), GetString(1795686), ConstantHashValue(704), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1796140), GetString(1795766), ConstantHashValue(1291), ConstantHashValue(223))
                items(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795756), GetString(1795744), ConstantHashValue(1292), ConstantHashValue(223))
                items(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(1293), ConstantHashValue(223))
                items(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(1294), ConstantHashValue(223))
                items(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801378), GetString(1801466), ConstantHashValue(4061), ConstantHashValue(223))
                ' In Cases 4 and 5 this slot takes its own strings and ConstantHashValue(4065).
                ' The extra items(454) that follows gives the second column seven buttons against
                ' six in Cases 0 to 3.
                items(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1790578), GetString(1790568), ConstantHashValue(4065), ConstantHashValue(223))
                ' items(454) is built only in Cases 4 and 5, with identical arguments. It is the
                ' last element this case stores.
                items(ConstantHashValue(454)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1813627), GetString(1813589), ConstantHashValue(4066), ConstantHashValue(223))

            ' Same body as Case 4 except in three places. items(114) uses Case 2's
            ' ConstantHashValue(1513), ConstantHashValue(411) and ConstantHashValue(1290).
            ' items(8) and items(747) end with ConstantHashValue(2300) and
            ' ConstantHashValue(2301). items(18) ends with ConstantHashValue(2141).
            Case 5
                title = GetString(1765555)
                ' This case has the same bound as Case 4 and fills the same set of slots. Only the
                ' arguments noted above differ.
                upperBound = ConstantHashValue(806)
                ReDim items(upperBound)
                panel.SetPageLayout(ConstantHashValue(659), ConstantHashValue(160), ConstantHashValue(629), True)
                part1 = GetString(1765647)
                part2 = GetString(1765723)
                joined = part1 & GetString(1765709) & part2
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1011), panel.FormatText(joined, ""), ConstantHashValue(137))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' This is the same string as in Case 4, GetString(1814363). As in Case 4, no
                ' items(6) follows.
                items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1814363))
                ' Uses Case 2's values rather than Case 4's.
                items(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1760682), ConstantHashValue(0), ConstantHashValue(1513), ConstantHashValue(411), "", ConstantHashValue(1290))
                items(ConstantHashValue(9)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(112)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1759474), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1759467))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1759452), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(1283))
                part1 = GetString(1759523)
                part2 = GetString(1759500)
                part3 = GetString(1759675)
                part4 = GetString(1759648)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1759708), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759790), GetString(1759765), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(1778337), GetString(1759765), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(650))
                part1 = GetString(1778380)
                part2 = GetString(1778457)
                part3 = GetString(1778442)
                part4 = GetString(1782296)
                part5 = GetString(1782283)
                joined = part1 & GetString(1765709) & part2 & GetString(1765709) & part3 & GetString(1765709) & part4 & GetString(1765709) & part5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(1782398), GetString(1759803) & joined, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759878), GetString(1759765), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(1759994), GetString(1759765), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(1759987), GetString(1759973), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(1778306), GetString(1778377), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(32)) = panel.FormatPlain(GetString(1782409))
                items(ConstantHashValue(805)) = panel.FormatRaw(GetString(1811462))
                ' The last argument is ConstantHashValue(2300), and ConstantHashValue(2274) in
                ' Case 4.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(164), _RangeType), GetString(1810920), GetString(1811050), ConstantHashValue(2759), ConstantHashValue(2300))
                ' The last argument is ConstantHashValue(2301), and ConstantHashValue(2283) in
                ' Case 4.
                items(ConstantHashValue(747)) = panel.BuildRangeButton(CType(ConstantHashValue(98), _RangeType), GetString(1808443), GetString(1808414), ConstantHashValue(2761), ConstantHashValue(2301))
                ' Top slot, since the index expression equals upperBound.
                items(ConstantHashValue(806)) = panel.FormatRaw(GetString(1808611))
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1782577), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(400))
                items(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782653), ConstantHashValue(1), ConstantHashValue(1285), ConstantHashValue(1286), GetString(1782621), ConstantHashValue(708))
                items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(158), _RangeType), GetString(1782599), GetString(1759521), ConstantHashValue(1016), ConstantHashValue(1287), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                ' items(25) takes ConstantHashValue(2286) as in Case 4. items(24) just above keeps
                ' the ConstantHashValue(728) ending of Cases 0, 1 and 4.
                items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(252), _RangeType), GetString(1772730), GetString(1759521), ConstantHashValue(1288), ConstantHashValue(2286), "", ConstantHashValue(160), ConstantHashValue(32), ConstantHashValue(728))
                items(ConstantHashValue(739)) = panel.FormatRaw(GetString(1772743))
                ' items(18) ends with ConstantHashValue(2141) here but with ConstantHashValue(387)
                ' in Case 4. This is one of the three places where Case 5 departs from Case 4.
                items(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(817), _RangeType), GetString(1777382), GetString(1759521), ConstantHashValue(1282), ConstantHashValue(2141))
                items(ConstantHashValue(147)) = panel.BuildSpacer(ConstantHashValue(632))
                items(ConstantHashValue(664)) = panel.FormatPlain("")
                items(ConstantHashValue(297)) = panel.BuildLabelPlain(GetString(1777356))
                panel.SetPageSize(ConstantHashValue(98), ConstantHashValue(206))
                items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                panel.BeginGroup()
                items(ConstantHashValue(109)) = panel.BuildGroupList()
                panel.EndGroup()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Indent = ConstantHashValue(338)
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                items(ConstantHashValue(4)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(448)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(23)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(953), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(118)) = panel.MakeTitle(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeTitle(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(332)) = panel.MakeTitle(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                Dim style As PanelLayoutHelper.StyleMetrics
                style.Offset2 = ConstantHashValue(101)
                style.Offset3 = ConstantHashValue(146)
                style.Tint2 = ConstantHashValue(248)
                style.Tint3 = ConstantHashValue(251)
                style.Spacing = ConstantHashValue(214)
                style.Margin = ConstantHashValue(279)
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(4064), style, items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), True)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(1798019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(1778306), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.BackupPage(True)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(137), ConstantHashValue(206))
                items(ConstantHashValue(528)) = panel.MakeFooter(GetString(1796140), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1796131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1797019), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeFooter(GetString(1777382), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                panel.RestoreBackup(True)
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(1023), ConstantHashValue(223))
                items(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759878), GetString(1795616), ConstantHashValue(693), ConstantHashValue(223))
                items(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759994), GetString(1795619), ConstantHashValue(694), ConstantHashValue(223))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759987), GetString(1795622), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795595), GetString(1795686), ConstantHashValue(704), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1796140), GetString(1795766), ConstantHashValue(1291), ConstantHashValue(223))
                items(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795756), GetString(1795744), ConstantHashValue(1292), ConstantHashValue(223))
                items(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(1293), ConstantHashValue(223))
                items(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(1294), ConstantHashValue(223))
                items(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801378), GetString(1801466), ConstantHashValue(4061), ConstantHashValue(223))
                items(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1790578), GetString(1790568), ConstantHashValue(4065), ConstantHashValue(223))
                items(ConstantHashValue(454)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1813627), GetString(1813589), ConstantHashValue(4066), ConstantHashValue(223))

            ' Cases 6 to 8 use their own slot map, so indexes must not be copied from Cases 0 to
            ' 5. The first slot uses FormatCellRange. The layout step is a single LayoutPanel call
            ' instead of LayoutWithStyle plus LayoutGridC. Titles and footers are each placed in
            ' one run with no column split. Only the buttons are split into two columns.
            Case 6
                title = GetString(1765555)
                ' Cases 6 and 7 use bound ConstantHashValue(158). For the case to complete without
                ' IndexOutOfRangeException, every index expression in it, such as
                ' ConstantHashValue(261), must evaluate to at most ConstantHashValue(158). The
                ' number passed to ConstantHashValue therefore does not order the slots.
                upperBound = ConstantHashValue(158)
                ReDim items(upperBound)
                ' The second and third arguments, ConstantHashValue(160) and True, are the same as
                ' in the opening page call of every other case.
                panel.SetPageVisibility(ConstantHashValue(350), ConstantHashValue(160), True)
                ' FormatCellRange takes a pair of values, ConstantHashValue(4067) and
                ' ConstantHashValue(4068), where Cases 0 to 5 pass one value to
                ' FormatCellWithValue. Cases 7 and 8 pass their own pairs.
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4067), ConstantHashValue(4068), panel.FormatText(GetString(1828232), ""), ConstantHashValue(158))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' In Cases 6 to 8, this plain text moves to items(40) and is followed by items(6),
                ' the only typed button before items(12).
                items(ConstantHashValue(40)) = panel.FormatPlain(GetString(1760448))
                ' items(6) passes ConstantHashValue(0) as its third argument here, where Cases 0
                ' to 3 pass ConstantHashValue(1). It ends with ConstantHashValue(338). Its fifth
                ' argument differs per case: ConstantHashValue(2726), ConstantHashValue(4082) and
                ' ConstantHashValue(4096).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1828820), ConstantHashValue(0), ConstantHashValue(4069), ConstantHashValue(2726), "", ConstantHashValue(338))
                ' items(23) holds FormatPlain text in Cases 6 to 8. TextHeadingC moves to
                ' items(105) in these cases.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(35)) = panel.FormatPlain(GetString(1761083))
                ' This range button and items(24) after it are identical in Cases 6 to 8.
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1827142), ConstantHashValue(43), ConstantHashValue(176))
                ' GetString(1825137) is used in Case 6 only. Cases 7 and 8 pass
                ' GetString(1882637).
                items(ConstantHashValue(36)) = panel.FormatPlain(GetString(1825137))
                ' items(14) and items(7) share range type ConstantHashValue(177) in Cases 6 to 8.
                ' Their fourth arguments are ConstantHashValue(178) and ConstantHashValue(181).
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(1825215), GetString(1825164), ConstantHashValue(178), ConstantHashValue(2303))
                ' GetString(1825249) is Case 6's label. Cases 7 and 8 label this slot
                ' GetString(1882903), while the caption GetString(1848740) stays the same.
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(1825249), GetString(1848740), ConstantHashValue(181), ConstantHashValue(2302))
                items(ConstantHashValue(190)) = panel.FormatPlain(GetString(1782409))
                ' The FormatRaw string differs in each of Cases 6, 7 and 8: GetString(1848874),
                ' GetString(1881562) and GetString(1887019).
                items(ConstantHashValue(149)) = panel.FormatRaw(GetString(1848874))
                ' Formatted once and passed only to items(2), as its sixth argument. The other
                ' typed button in this group passes an empty string in that position.
                Dim unitText As String = panel.FormatText(GetString(1848900), "")
                ' items(135), items(17), items(137) and items(138) all take ConstantHashValue(192)
                ' as their fourth argument in Cases 6 to 8. Only type, strings and last argument
                ' vary.
                items(ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantHashValue(149), _RangeType), GetString(1782577), GetString(1849113), ConstantHashValue(192), ConstantHashValue(2304))
                ' items(12) here is a typed button with an empty sixth argument, where Cases 0 to
                ' 5 store a range button in items(12). Its label GetString(1782599) is also the
                ' label of items(17) just below.
                items(ConstantHashValue(12)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1782599), ConstantHashValue(0), ConstantHashValue(4070), ConstantHashValue(2299), "", ConstantHashValue(137))
                ' items(2) ends with ConstantHashValue(353) and items(12) with
                ' ConstantHashValue(137) in all three of Cases 6 to 8.
                items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1849287), ConstantHashValue(0), ConstantHashValue(4071), ConstantHashValue(2327), unitText, ConstantHashValue(353))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(149), _RangeType), GetString(1782599), GetString(1838138), ConstantHashValue(192), ConstantHashValue(2305))
                ' ConstantHashValue(420) is Case 6's range type for this slot. Case 7 passes
                ' ConstantHashValue(249) and Case 8 passes ConstantHashValue(708).
                items(ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantHashValue(420), _RangeType), GetString(1838301), GetString(1838440), ConstantHashValue(192), ConstantHashValue(2335))
                ' items(138) keeps range type ConstantHashValue(499) and caption
                ' GetString(1782476) in Cases 6 to 8. GetString(1782476) is also the caption of
                ' items(8) in Cases 0 and 2.
                items(ConstantHashValue(138)) = panel.BuildRangeButton(CType(ConstantHashValue(499), _RangeType), GetString(1838513), GetString(1782476), ConstantHashValue(192), ConstantHashValue(2341))
                ' The two spacers bracket the first label. ConstantHashValue(4) comes before
                ' items(199), and ConstantHashValue(632) comes before items(249).
                items(ConstantHashValue(198)) = panel.BuildSpacer(ConstantHashValue(4))
                ' Each of Cases 6 to 8 passes its own strings to the two plain labels in
                ' items(199) and items(249).
                items(ConstantHashValue(199)) = panel.BuildLabelPlain(GetString(1838605))
                items(ConstantHashValue(221)) = panel.BuildSpacer(ConstantHashValue(632))
                items(ConstantHashValue(249)) = panel.BuildLabelPlain(GetString(1839075))
                items(ConstantHashValue(76)) = panel.FormatRaw(GetString(1837157))
                ' The FormatRaw above and this range button have identical arguments in Cases 6 to
                ' 8.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(364), _RangeType), GetString(1837200), GetString(1837268), ConstantHashValue(187), ConstantHashValue(2317))
                panel.SetPageSize(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(28)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantHashValue(16)) = panel.BuildGroupList()
                panel.EndGroup()
                ' In Cases 6 to 8, no layout call runs between the group list and these builds,
                ' unlike the LayoutWithStyle step of Cases 0 to 5.
                items(ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantHashValue(209)) = panel.BuildLabelC()
                ' The index expression equals upperBound, so this default format fills the top
                ' slot.
                items(ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(105)) = panel.TextHeadingC()
                ' Six titles are placed in one run with no SavePage or column split. The footers
                ' below use the same strings in the same order, with ConstantHashValue(219) in
                ' place of ConstantHashValue(211).
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The second title is stored in items(120), the slot that holds the sixth title in
                ' Cases 0 to 5.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(1837578) is also the label of the fourth basic button, items(60), and
                ' of the third footer.
                items(ConstantHashValue(98)) = panel.MakeTitle(GetString(1837578), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The fourth and fifth title strings change per case. They are GetString(1865354)
                ' and GetString(1865575) here, GetString(1874026) and GetString(1874335) in Case
                ' 7, and GetString(1909455) and GetString(1909606) in Case 8.
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1865354), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1865575), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The last title, GetString(1852713), also labels the last footer and the button
                ' in items(116).
                items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1852713), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(215)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Runs after the titles and before the footers and buttons. The first argument is
                ' the only one that differs between Cases 6, 7 and 8: ConstantHashValue(4072),
                ' ConstantHashValue(4091) and ConstantHashValue(4104).
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4072), items, panel, ConstantHashValue(85))
                ' The second argument is the same ConstantHashValue(85) that was passed to
                ' LayoutPanel just above.
                panel.SetPageSize(ConstantHashValue(218), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' In Cases 6 to 8, SavePage is called only for the footer and button blocks. The
                ' titles were placed without one.
                panel.SavePage()
                ' Footer margins here start with ConstantHashValue(173), where Cases 0 to 5 use
                ' ConstantHashValue(303).
                panel.SetMargins(ConstantHashValue(173), ConstantHashValue(206))
                ' The six footers use the six title strings in order, and their slot expressions
                ' do not overlap the title slots. items(118) and items(111) held titles in Cases 0
                ' to 5 but hold footers here.
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(45)) = panel.MakeFooter(GetString(1837578), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(118)) = panel.MakeFooter(GetString(1865354), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(108)) = panel.MakeFooter(GetString(1865575), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeFooter(GetString(1852713), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                ' These button margins match those of Cases 0 to 5.
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                ' In Cases 6 and 7 the first column has five buttons and the second has five.
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                ' items(54) and items(60) take ConstantHashValue(4073) and ConstantHashValue(4074)
                ' in all of Cases 6 to 8.
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1852374), GetString(1856617), ConstantHashValue(4073), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1837578), GetString(1856909), ConstantHashValue(4074), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(875), ConstantHashValue(223))
                ' Pairs with the SavePage called just before the first button column.
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795816), GetString(1795895), ConstantHashValue(4075), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795883), GetString(1795877), ConstantHashValue(4076), ConstantHashValue(223))
                ' items(238) keeps its strings in Cases 6 to 8, but its number changes:
                ' ConstantHashValue(4077), ConstantHashValue(4092) and ConstantHashValue(4105).
                items(ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877299), GetString(1877267), ConstantHashValue(4077), ConstantHashValue(223))
                ' GetString(1877254) and GetString(1877457) label items(261) in this case only.
                ' Cases 7 and 8 use GetString(1893628) with GetString(1795622).
                items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877254), GetString(1877457), ConstantHashValue(4078), ConstantHashValue(223))
                items(ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1852713), GetString(1877518), ConstantHashValue(4079), ConstantHashValue(223))

            ' Same sequence as Case 6. FormatCellRange, items(6), most of the range buttons and
            ' labels, the fourth and fifth titles and footers, LayoutPanel and the first two
            ' second-column buttons take their own arguments. items(14) and items(7) end with
            ' ConstantHashValue(179) and ConstantHashValue(182).
            Case 7
                title = GetString(1765555)
                upperBound = ConstantHashValue(158)
                ReDim items(upperBound)
                panel.SetPageVisibility(ConstantHashValue(350), ConstantHashValue(160), True)
                ' Case 7's pair of values for the first slot.
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4080), ConstantHashValue(4081), panel.FormatText(GetString(1828232), ""), ConstantHashValue(158))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(40)) = panel.FormatPlain(GetString(1760448))
                ' Case 7's fifth argument is ConstantHashValue(4082). The other arguments match
                ' Case 6.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1828820), ConstantHashValue(0), ConstantHashValue(4069), ConstantHashValue(4082), "", ConstantHashValue(338))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(35)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1827142), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(36)) = panel.FormatPlain(GetString(1882637))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(1825215), GetString(1825164), ConstantHashValue(178), ConstantHashValue(179))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(1882903), GetString(1848740), ConstantHashValue(181), ConstantHashValue(182))
                items(ConstantHashValue(190)) = panel.FormatPlain(GetString(1782409))
                items(ConstantHashValue(149)) = panel.FormatRaw(GetString(1881562))
                ' unitText is formatted again in each of Cases 6 to 8, from the same key and an
                ' empty second argument.
                Dim unitText As String = panel.FormatText(GetString(1848900), "")
                ' The range type is ConstantHashValue(92), where Case 6 uses
                ' ConstantHashValue(149).
                items(ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(1880185), GetString(1849113), ConstantHashValue(192), ConstantHashValue(4083))
                ' Label GetString(1871078) is shared with items(17) in this case, just as
                ' GetString(1782599) is shared in Case 6.
                items(ConstantHashValue(12)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1871078), ConstantHashValue(0), ConstantHashValue(4084), ConstantHashValue(4085), "", ConstantHashValue(137))
                items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1871604), ConstantHashValue(0), ConstantHashValue(4086), ConstantHashValue(4087), unitText, ConstantHashValue(353))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(1871078), GetString(1838138), ConstantHashValue(192), ConstantHashValue(4088))
                items(ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantHashValue(249), _RangeType), GetString(1869862), GetString(1838440), ConstantHashValue(192), ConstantHashValue(4089))
                items(ConstantHashValue(138)) = panel.BuildRangeButton(CType(ConstantHashValue(499), _RangeType), GetString(1869965), GetString(1782476), ConstantHashValue(192), ConstantHashValue(4090))
                items(ConstantHashValue(198)) = panel.BuildSpacer(ConstantHashValue(4))
                items(ConstantHashValue(199)) = panel.BuildLabelPlain(GetString(1870422))
                items(ConstantHashValue(221)) = panel.BuildSpacer(ConstantHashValue(632))
                items(ConstantHashValue(249)) = panel.BuildLabelPlain(GetString(1870683))
                items(ConstantHashValue(76)) = panel.FormatRaw(GetString(1837157))
                ' items(76) and items(8) end the range-button run in Cases 6 and 7. Case 8 inserts
                ' three more slots before them.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(364), _RangeType), GetString(1837200), GetString(1837268), ConstantHashValue(187), ConstantHashValue(2317))
                panel.SetPageSize(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(28)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantHashValue(16)) = panel.BuildGroupList()
                panel.EndGroup()
                items(ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantHashValue(209)) = panel.BuildLabelC()
                ' Top slot, since the index expression equals upperBound.
                items(ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(98)) = panel.MakeTitle(GetString(1837578), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1874026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1874335), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1852713), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(215)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The first argument is ConstantHashValue(4091), and this case's second argument
                ' is the same ConstantHashValue(85) as in Case 6.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4091), items, panel, ConstantHashValue(85))
                ' SetPageSize takes ConstantHashValue(218) and ConstantHashValue(85). Cases 0 to 5
                ' pass the same pair, with True, to SetPageVisibility at this point.
                panel.SetPageSize(ConstantHashValue(218), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(173), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(45)) = panel.MakeFooter(GetString(1837578), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(118)) = panel.MakeFooter(GetString(1874026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(108)) = panel.MakeFooter(GetString(1874335), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeFooter(GetString(1852713), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1852374), GetString(1856617), ConstantHashValue(4073), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1837578), GetString(1856909), ConstantHashValue(4074), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(875), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                ' The first two second-column buttons take their own strings and values,
                ' ConstantHashValue(259) and ConstantHashValue(260), in this case.
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1894574), GetString(1894694), ConstantHashValue(259), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1894899), GetString(1894931), ConstantHashValue(260), ConstantHashValue(223))
                items(ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877299), GetString(1877267), ConstantHashValue(4092), ConstantHashValue(223))
                ' items(261) takes GetString(1893628) with GetString(1795622), the second string
                ' of items(563) in Cases 0 to 5.
                items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1893628), GetString(1795622), ConstantHashValue(4093), ConstantHashValue(223))
                ' items(116) keeps Case 6's arguments exactly, including ConstantHashValue(4079).
                items(ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1852713), GetString(1877518), ConstantHashValue(4079), ConstantHashValue(223))

            ' Follows Case 7 with a larger array, upperBound ConstantHashValue(659). It adds
            ' items(84), items(83) and items(843) before the range button in items(8). The first
            ' button column has six buttons, because items(116) is built before RestorePage here.
            ' Two further buttons, items(984) and items(659), close the second column, and the
            ' last one fills the top slot.
            Case 8
                title = GetString(1765555)
                upperBound = ConstantHashValue(659)
                ReDim items(upperBound)
                panel.SetPageVisibility(ConstantHashValue(350), ConstantHashValue(160), True)
                ' Case 8's pair for the first slot is ConstantHashValue(4094) and
                ' ConstantHashValue(4095).
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4094), ConstantHashValue(4095), panel.FormatText(GetString(1828232), ""), ConstantHashValue(158))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetString(1760282), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetString(1760372), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(40)) = panel.FormatPlain(GetString(1760448))
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1828820), ConstantHashValue(0), ConstantHashValue(4069), ConstantHashValue(4096), "", ConstantHashValue(338))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(1760980))
                items(ConstantHashValue(35)) = panel.FormatPlain(GetString(1761083))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1761067), GetString(1759420), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1759371), GetString(1827142), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(36)) = panel.FormatPlain(GetString(1882637))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(1825215), GetString(1825164), ConstantHashValue(178), ConstantHashValue(179))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(1882903), GetString(1848740), ConstantHashValue(181), ConstantHashValue(182))
                items(ConstantHashValue(190)) = panel.FormatPlain(GetString(1782409))
                items(ConstantHashValue(149)) = panel.FormatRaw(GetString(1887019))
                Dim unitText As String = panel.FormatText(GetString(1848900), "")
                ' The range type is ConstantHashValue(1) here, where Cases 6 and 7 use
                ' ConstantHashValue(149) and ConstantHashValue(92). items(17) below takes the same
                ' type.
                items(ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(1887178), GetString(1885349), ConstantHashValue(192), ConstantHashValue(4097))
                items(ConstantHashValue(12)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1885492), ConstantHashValue(0), ConstantHashValue(4098), ConstantHashValue(4099), "", ConstantHashValue(137))
                ' The fifth argument of items(2) is ConstantHashValue(2320) in this case. unitText
                ' is still its sixth argument.
                items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1885804), ConstantHashValue(0), ConstantHashValue(4100), ConstantHashValue(2320), unitText, ConstantHashValue(353))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(1885492), GetString(1885993), ConstantHashValue(192), ConstantHashValue(4101))
                items(ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantHashValue(708), _RangeType), GetString(1886201), GetString(1884169), ConstantHashValue(192), ConstantHashValue(2355))
                items(ConstantHashValue(138)) = panel.BuildRangeButton(CType(ConstantHashValue(499), _RangeType), GetString(1884224), GetString(1782476), ConstantHashValue(192), ConstantHashValue(4102))
                items(ConstantHashValue(198)) = panel.BuildSpacer(ConstantHashValue(4))
                items(ConstantHashValue(199)) = panel.BuildLabelPlain(GetString(1884918))
                items(ConstantHashValue(221)) = panel.BuildSpacer(ConstantHashValue(632))
                items(ConstantHashValue(249)) = panel.BuildLabelPlain(GetString(1911446))
                ' items(84), items(83) and items(843) are built only in Case 8, between the second
                ' plain label and items(76).
                items(ConstantHashValue(84)) = panel.FormatRaw(GetString(1909848))
                ' items(83) and items(843) share the range type and caption and differ in label
                ' and last argument.
                items(ConstantHashValue(83)) = panel.BuildRangeButton(CType(ConstantHashValue(23), _RangeType), GetString(1910052), GetString(1910211), ConstantHashValue(192), ConstantHashValue(4103))
                items(ConstantHashValue(843)) = panel.BuildRangeButton(CType(ConstantHashValue(23), _RangeType), GetString(1910311), GetString(1910211), ConstantHashValue(192), ConstantHashValue(2349))
                items(ConstantHashValue(76)) = panel.FormatRaw(GetString(1837157))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(364), _RangeType), GetString(1837200), GetString(1837268), ConstantHashValue(187), ConstantHashValue(2317))
                panel.SetPageSize(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(28)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantHashValue(16)) = panel.BuildGroupList()
                panel.EndGroup()
                items(ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantHashValue(209)) = panel.BuildLabelC()
                ' The top slot in this case is items(659), filled by the last button, rather than
                ' the slot of this FormatDefault.
                items(ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(98)) = panel.MakeTitle(GetString(1837578), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1909455), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1909606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1852713), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(215)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The first argument is ConstantHashValue(4104). The rest matches Cases 6 and 7.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4104), items, panel, ConstantHashValue(85))
                panel.SetPageSize(ConstantHashValue(218), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(173), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1761067), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1759371), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(45)) = panel.MakeFooter(GetString(1837578), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(118)) = panel.MakeFooter(GetString(1909455), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(108)) = panel.MakeFooter(GetString(1909606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeFooter(GetString(1852713), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1761067), GetString(1795292), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759371), GetString(1795418), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1852374), GetString(1856617), ConstantHashValue(4073), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1837578), GetString(1856909), ConstantHashValue(4074), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1795555), GetString(1795532), ConstantHashValue(875), ConstantHashValue(223))
                ' Built before RestorePage, so it joins the first column. Cases 6 and 7 build this
                ' slot with the same arguments after the column split.
                items(ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1852713), GetString(1877518), ConstantHashValue(4079), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(32), ConstantHashValue(309))
                ' The first two second-column buttons take ConstantHashValue(3603) and
                ' ConstantHashValue(3604) in this case, with strings used nowhere else in this
                ' method.
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1915822), GetString(1913941), ConstantHashValue(3603), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1914368), GetString(1914524), ConstantHashValue(3604), ConstantHashValue(223))
                ' items(238) and items(261) keep Case 7's strings. Only their numbers change, to
                ' ConstantHashValue(4105) and ConstantHashValue(4106).
                items(ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877299), GetString(1877267), ConstantHashValue(4105), ConstantHashValue(223))
                items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1893628), GetString(1795622), ConstantHashValue(4106), ConstantHashValue(223))
                ' items(984) is built only in Case 8.
                items(ConstantHashValue(984)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1913231), GetString(1913448), ConstantHashValue(4107), ConstantHashValue(223))
                ' The index expression equals upperBound, so this last button fills the top slot.
                items(ConstantHashValue(659)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1913590), GetString(1913711), ConstantHashValue(4108), ConstantHashValue(223))

            ' The smallest screen, with upperBound ConstantHashValue(518). FormatCellWithValue
            ' takes ConstantHashValue(2) as its first argument. LayoutDefault runs where other
            ' cases call LayoutWithStyle. Titles and footers are each placed after a SetMargins
            ' call, with no SavePage, BackupPage or column split. Only the button block uses
            ' SavePage and RestorePage.
            Case 9
                title = GetString(1765555)
                ' Case 9 builds no text boxes, spacers, FormatRaw slots or full-size buttons.
                ' Every index it uses must evaluate to at most ConstantHashValue(518).
                upperBound = ConstantHashValue(518)
                ReDim items(upperBound)
                panel.SetPageVisibility(ConstantHashValue(659), ConstantHashValue(160), True)
                ' The first argument is ConstantHashValue(2), where other cases pass
                ' ConstantHashValue(1). The text comes from a single string with no join.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(2), ConstantHashValue(4109), panel.FormatText(GetString(1908683), ""), ConstantHashValue(278))
                ' The first plain text follows the header cell directly, because Case 9 has no
                ' BuildTextBox calls.
                items(ConstantHashValue(296)) = panel.FormatPlain(GetString(1929021))
                ' items(298) is the only typed button in Case 9. It passes GetString(1926520) as
                ' its sixth argument and, last, ConstantHashValue(309), the same expression used
                ' as the second button margin.
                items(ConstantHashValue(298)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1926255), ConstantHashValue(0), ConstantHashValue(4110), ConstantHashValue(3631), GetString(1926520), ConstantHashValue(309))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(1925850))
                ' Case 9's range buttons take range types ConstantHashValue(31),
                ' ConstantHashValue(66), ConstantHashValue(158) twice, ConstantHashValue(85) and
                ' ConstantHashValue(19), in that order.
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(31), _RangeType), GetString(1926001), GetString(1932571), ConstantHashValue(2153), ConstantHashValue(2389))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(1759467))
                ' The label GetString(1919795) is reused by the second basic button, items(58).
                items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(66), _RangeType), GetString(1919795), GetString(1918072), ConstantHashValue(274), ConstantHashValue(2385))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(1918093))
                ' items(2) and items(299) share the range type, caption and fourth argument and
                ' differ in label and last argument.
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1918195), GetString(1884169), ConstantHashValue(1956), ConstantHashValue(4111))
                items(ConstantHashValue(299)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1918255), GetString(1884169), ConstantHashValue(1956), ConstantHashValue(4112))
                ' items(297) holds plain text here and is built before the page size call, unlike
                ' the label in that slot in Cases 0 to 5.
                items(ConstantHashValue(297)) = panel.FormatPlain(GetString(1925107))
                ' items(8) and items(43) share the fourth argument ConstantHashValue(2797).
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(85), _RangeType), GetString(1923880), GetString(1923915), ConstantHashValue(2797), ConstantHashValue(3922))
                items(ConstantHashValue(42)) = panel.FormatPlain(GetString(1922706))
                ' In Case 9, items(43) holds a range button, where Cases 0 to 5 store the sixth
                ' footer. Its caption GetString(1885993) is also the caption of items(17) in Case
                ' 8.
                items(ConstantHashValue(43)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(1921478), GetString(1885993), ConstantHashValue(2797), ConstantHashValue(2374))
                panel.SetPageSize(ConstantHashValue(245), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(1777419))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(1777626), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantHashValue(16)) = panel.BuildGroupList()
                panel.EndGroup()
                ' Runs after the group list and before the headings, titles and footers. Only the
                ' slots assigned above have been set by this method when it runs.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(2), items, panel)
                ' items(117) gets BuildLabelA here, where Cases 6 to 8 store the first basic
                ' button in that slot.
                items(ConstantHashValue(117)) = panel.BuildLabelA()
                ' BuildLabelC fills items(98), as in Cases 0 to 5.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(274)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' Titles follow this call directly, with no SavePage, BackupPage or column split
                ' in this block.
                panel.SetMargins(ConstantHashValue(472), ConstantHashValue(206))
                ' Case 9's four title strings are its own. The footers reuse the first, second and
                ' fourth of them.
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1921816), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1921793), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' items(66) holds this third title. In Cases 0 to 5 the same slot holds a typed
                ' button.
                items(ConstantHashValue(66)) = panel.MakeTitle(GetString(1921879), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' items(301) holds the fourth title here. Cases 0 to 5 store the seventh footer in
                ' that slot.
                items(ConstantHashValue(301)) = panel.MakeTitle(GetString(1921942), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(1796995))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1797103), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Passes ConstantHashValue(116), where Cases 6 to 8 pass ConstantHashValue(85).
                ' SetPageSize below repeats it.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4113), items, panel, ConstantHashValue(116))
                panel.SetPageSize(ConstantHashValue(218), ConstantHashValue(116))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' The same margins as for the titles, set again before the footers.
                panel.SetMargins(ConstantHashValue(472), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1921816), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(102)) = panel.MakeFooter(GetString(1921793), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Unlike the matching title, the third footer uses GetString(1944743). That is
                ' also the label of the button in items(59).
                items(ConstantHashValue(107)) = panel.MakeFooter(GetString(1944743), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Uses the same expression as upperBound, so this footer fills the top slot.
                items(ConstantHashValue(518)) = panel.MakeFooter(GetString(1921942), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(1795263))
                ' The only SavePage in Case 9. RestorePage after the first three buttons pairs
                ' with it.
                panel.SavePage()
                ' Button margins start with ConstantHashValue(137) here, and with
                ' ConstantHashValue(89) in Cases 0 to 8.
                panel.SetMargins(ConstantHashValue(137), ConstantHashValue(309))
                ' items(85) holds the first button here, just as it holds the first second-column
                ' button in Cases 6 to 8.
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1944835), GetString(1945130), ConstantHashValue(4114), ConstantHashValue(223))
                ' Its strings pair the label of items(15) with GetString(1795532), the second
                ' string of items(194) in Cases 0 to 5.
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1919795), GetString(1795532), ConstantHashValue(2527), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1945482), GetString(1943949), ConstantHashValue(2493), ConstantHashValue(223))
                panel.RestorePage()
                ' The first two arguments, ConstantHashValue(297) and ConstantHashValue(238),
                ' differ from the ConstantHashValue(136) and ConstantHashValue(32) used in the
                ' other cases. The third matches this block's margin value,
                ' ConstantHashValue(309).
                panel.LayoutColumns(ConstantHashValue(297), ConstantHashValue(238), ConstantHashValue(309))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1944122), GetString(1944080), ConstantHashValue(4115), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1944743), GetString(1944215), ConstantHashValue(4116), ConstantHashValue(223))
                ' items(115) is the last slot Case 9 stores.
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1944383), GetString(1944334), ConstantHashValue(4117), ConstantHashValue(223))
        End Select
    End Sub
End Module
