Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Layout data for one family of procedures. The module keeps no state of its own, and everything
''' it produces goes back through the ByRef parameters of BuildRibbonItems.
''' </summary>
Module RibbonLayout2
    ''' <summary>
    ''' Fills title, count, items and panel for the procedure picked by selector. The offset
    ''' selector - ConstantHashValue(758) must be 0 to 9. Any other offset matches no Case, and
    ''' there is no Case Else. In that case the sub returns with title, count, items and panel
    ''' exactly as the caller passed them, so the caller cannot tell a miss from a stale result.
    ''' panel is passed ByRef. If PanelState is a structure, the calls below change the caller's
    ''' copy, not a local one.
    ''' </summary>
    Public Sub BuildRibbonItems(ByRef selector As Integer, ByRef title As String, ByRef count As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' selector is ByRef but is only read here. Copying it first keeps the caller's variable
        ' unchanged whatever happens below.
        Dim selected As Integer = selector
        ' The ten cases are offsets from one base key, not absolute values. For example, selector
        ' = ConstantHashValue(758) + 3 runs Case 3. Adding a procedure means adding the next
        ' offset here, not changing the base.
        Select Case selected - ConstantHashValue(758)
            ' Case 0 is the full layout. Cases 1 to 9 repeat it step for step, and their comments
            ' list only where they differ from this case. A change to a shared step has to be made
            ' in all ten cases, or the procedures will drift apart.
            Case 0
                ' The title key is the same in all ten cases, so the panel title does not tell the
                ' procedures apart. The differences are all in the items.
                title = GetString(431006)
                ' count is the same in every case and is handed back to the caller along with the
                ' array. The caller gets count, not items.Length, and the array is one
                ' ConstantHashValue(1) longer than count minus one would suggest.
                count = ConstantHashValue(454)
                ' The upper bound is count + ConstantHashValue(1) - 1, so the array holds count +
                ' ConstantHashValue(1) elements. Every ConstantHashValue(n) used as an index below
                ' must stay within that bound. An index past it throws IndexOutOfRangeException at
                ' that line, leaving items half filled and panel half changed. ReDim without
                ' Preserve makes a new array: whatever the caller's items held is dropped, and
                ' every slot not assigned below stays Nothing.
                ReDim items(count + ConstantHashValue(1) - 1)
                ' The first argument is the one thing here that differs between cases. It is
                ' ConstantHashValue(728) in Cases 0, 2, 4, 6 and 7, and a different key in Cases
                ' 1, 3, 5, 8 and 9. The flag is computed as ConstantHashValue(1) <> 0 at run time,
                ' not written as a literal.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' hit is used once, as the last part of pln on the next line.
                Dim hit As String = GetString(453643)
                ' Parts are joined in order with GetString(453838) between them. With first part
                ' A, separator S and hit H, pln is A followed by S followed by H. Swapping the
                ' operands changes the shown text, not just its layout.
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                ' The composed text goes through ComposeText with an empty second argument before
                ' it reaches the cell builder. pln itself is reused and overwritten further down,
                ' so this is the only item that sees this two-part value.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' The four text items come in two pairs. items(ConstantHashValue(204)) and
                ' items(ConstantHashValue(821)) share third argument ConstantHashValue(161).
                ' items(ConstantHashValue(164)) and items(ConstantHashValue(166)) share
                ' ConstantHashValue(68). Within each pair, the first item takes the first-argument
                ' key and the second takes ConstantHashValue(1245). Later cases change that
                ' first-argument key and the strings of the second pair, never
                ' ConstantHashValue(1245).
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1218), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The first text pair keeps GetString(453964), GetString(454062) and third key
                ' ConstantHashValue(161) in all ten cases. Every BuildTextItem call in the module
                ' ends with ConstantHashValue(0), ConstantHashValue(1). For this pair, the only
                ' thing a case can change is the first-argument key of
                ' items(ConstantHashValue(204)). This line's own arguments are the same in every
                ' case.
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Here the first-argument key is ConstantHashValue(1218), and the strings are
                ' GetString(454025) and GetString(454097). Cases 1 to 3 keep both. Cases 4, 7 and
                ' 8 use ConstantHashValue(579), and Cases 5, 6 and 9 use ConstantHashValue(1361).
                ' The strings move to GetString(479800)/GetString(479865) in Cases 4, 6 and 7, and
                ' to GetString(517457)/GetString(517536) in Cases 5, 8 and 9.
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(454025), ConstantHashValue(1218), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' This closes the second text pair. Each BuildTextItem call writes its own slot
                ' and is given no index, so the arguments a slot gets do not depend on the order
                ' of these four lines. All four still run against the shared panel, and every case
                ' keeps this order.
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(454097), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' FormatPlain receives only a text key, so the slot ConstantHashValue(681) is all
                ' this line decides. The heading GetString(454094) and its slot are the same in
                ' all ten cases. It is always built between the four text items and the typed
                ' button items(ConstantHashValue(448)).
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                ' This typed button, with its ComposeText help and trailing
                ' ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339), is the
                ' same in all ten cases.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' This is the second plain heading of the block, GetString(454645), and it is the
                ' same in every case. It is built just before the per-case pair
                ' items(ConstantHashValue(6)) and items(ConstantHashValue(105)). In Case 3, which
                ' never fills slot 6, the next item built after this heading is
                ' items(ConstantHashValue(105)).
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' items(ConstantHashValue(6)) and items(ConstantHashValue(105)) are the main
                ' per-case pair in this block. Here, 6 is a typed button with keys
                ' ConstantHashValue(1601)/ConstantHashValue(1602) and height key
                ' ConstantHashValue(265). Case 3 leaves slot 6 unassigned, so it stays Nothing
                ' there.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452733), ConstantHashValue(0), ConstantHashValue(1601), ConstantHashValue(1602), "", ConstantHashValue(265))
                ' Only Case 0 fills items(ConstantHashValue(105)) with BuildFullButtonSize. Every
                ' other case uses BuildTypedButtonHeight with the same GetString(452683) text. So
                ' code that reads this slot must accept either kind of entry.
                items(ConstantHashValue(105)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(452709), GetString(452683), ConstantHashValue(265))
                ' Two plain headings in a row. Each FormatPlain call fills its own slot, so the
                ' order of these two lines does not tie them together.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                ' GetString(452760) is used by no other item in the module. GetString(452781) on
                ' the line before comes back as the second text of the column button
                ' items(ConstantHashValue(115)). Both headings are the same in all ten cases and
                ' come directly before the two range buttons.
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                ' The first range button is identical in every case. The second,
                ' items(ConstantHashValue(24)), varies by case.
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second range button takes GetString(453302) and last key
                ' ConstantHashValue(176) here, as in Cases 3, 4 and 5. Cases 1, 2, 6, 7, 8 and 9
                ' use GetString(466488). Case 3 alone changes the last key to
                ' ConstantHashValue(1192).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(453302), ConstantHashValue(43), ConstantHashValue(176))
                ' This FormatPlain with GetString(453249) is identical in every case. It is built
                ' after both range buttons and before any of the locals for the first help text
                ' are read, so it always comes just ahead of items(ConstantHashValue(518)) in
                ' build order.
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                ' These four strings exist only to build the help text for
                ' items(ConstantHashValue(518)). Three of them are overwritten a few lines further
                ' on for the second help text.
                Dim consult1 As String = GetString(453348)
                ' orig1 feeds only the first join. The second join leaves it out, so changing the
                ' key GetString(453325) affects items(ConstantHashValue(518)) and no other item.
                Dim orig1 As String = GetString(453325)
                ' nomlife1 is used in both joins: as the third part of the first and, after
                ' reassignment, as the second part of the second. Its first value reaches only
                ' items(ConstantHashValue(518)).
                Dim nomlife1 As String = GetString(453439)
                ' com1 is the last part of the first join and, once reassigned, the third part of
                ' the second. Like nomlife1, each of its two values ends up in exactly one help
                ' text.
                Dim com1 As String = GetString(453488)
                ' Four parts, three separators. With parts C, O, N, M and separator S, pln is C S
                ' O S N S M. The prefix GetString(453624) is added on the next line, not here.
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                ' The prefix is joined at the call, so pln itself stays free of it. The same
                ' prefix and the same trailing ConstantHashValue(264) are used again for
                ' items(ConstantHashValue(152)).
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                ' items(ConstantHashValue(8)), 13, 14 and 519 share second text GetString(451722)
                ' and key ConstantHashValue(330), and differ in label and last key.
                ' items(ConstantHashValue(17)) and items(ConstantHashValue(71)) each have their
                ' own first, third and fourth keys.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                ' This button has the same builder key ConstantHashValue(458), second text
                ' GetString(451722) and key ConstantHashValue(330) as the line before. Its label
                ' is GetString(451726) and its last key ConstantHashValue(670). The same label
                ' comes back as the second text of the full button items(ConstantHashValue(55)) on
                ' the last page, so that key shows in three items per case.
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                ' This is the third ConstantHashValue(458) range button, with last key
                ' ConstantHashValue(671). Its label GetString(456317) is also the second text of
                ' items(ConstantHashValue(51)) on the last page, and the whole call is repeated
                ' for items(ConstantHashValue(520)). Changing this key therefore affects three
                ' items in each case.
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                ' This button shares no argument with its neighbours. ConstantHashValue(644),
                ' ConstantHashValue(645), GetString(456409) and GetString(456597) are used only
                ' here and in the later copy at items(ConstantHashValue(521)), which differs only
                ' in its last key.
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                ' Builder key ConstantHashValue(88) appears in no other call in the module. The
                ' second text GetString(451722) and key ConstantHashValue(330) match the
                ' ConstantHashValue(458) buttons. This button and items(ConstantHashValue(8)) are
                ' the two in this group that are not repeated after the second help text.
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                ' This button uses builder key ConstantHashValue(648) and keys
                ' ConstantHashValue(649)/ConstantHashValue(650). Its second text GetString(449363)
                ' is shared with items(ConstantHashValue(147)) and items(ConstantHashValue(522)),
                ' so that one string key feeds three items in each case.
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                ' Reassigning consult1, nomlife1 and com1 discards the values used for the first
                ' help text. Anything added below that still expects the first strings must read
                ' them before this point. orig1 is not reassigned and is not used again.
                consult1 = GetString(449450)
                ' VB strings are immutable, and + builds a new string, so reassigning nomlife1
                ' here leaves the text already passed for items(ConstantHashValue(518)) unchanged.
                ' From here on, nomlife1 holds GetString(449421).
                nomlife1 = GetString(449421)
                ' From here on, com1 holds GetString(449532). It is read once more, as the third
                ' part of the second join.
                com1 = GetString(449532)
                ' country1 is declared only at this point and read once. A VB local cannot be used
                ' before its Dim, so this value could not have entered the first join.
                Dim country1 As String = GetString(447517)
                ' Unlike the first help text, orig1 is left out and country1 is added at the end.
                ' With parts C', N', M', K and separator S, pln becomes C' S N' S M' S K.
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                ' Same builder, prefix and size key as items(ConstantHashValue(518)). Only the
                ' label and the joined text differ.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                ' items(ConstantHashValue(398)) and items(ConstantHashValue(520)) are built with
                ' exactly the arguments of items(ConstantHashValue(13)) and
                ' items(ConstantHashValue(14)). items(ConstantHashValue(521)) and
                ' items(ConstantHashValue(522)) match items(ConstantHashValue(17)) and
                ' items(ConstantHashValue(71)) except for the last key (ConstantHashValue(651) and
                ' ConstantHashValue(652)). To keep the two groups in step, change both.
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                ' The arguments are the same as for items(ConstantHashValue(14)). This slot is
                ' filled by a second call rather than by copying the earlier slot, so each slot
                ' holds whatever its own call returned.
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                ' This FormatPlain with GetString(447613) is the same in every case. It follows
                ' the last copied range button and comes before the two tool buttons, which take
                ' no text.
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                ' Two tool buttons with no text argument. They differ only in their two keys.
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                ' ConstantHashValue(12) is the builder key that BuildFullButtonHeight uses
                ' throughout the module, and ConstantHashValue(1251) appears nowhere else. The
                ' tool button before this one uses ConstantHashValue(1), the builder key of the
                ' typed buttons. ConstantHashValue(191), this item's slot, also appears as a key
                ' in the typed buttons items(ConstantHashValue(112)) and
                ' items(ConstantHashValue(113)).
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' sendur1 holds ConstantHashValue(137) and is passed only as the last argument of
                ' the items(ConstantHashValue(2)) builder. items(ConstantHashValue(44)) below
                ' passes ConstantHashValue(137) directly.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' The FormatWithCount text key is different in every case. Its count key,
                ' ConstantHashValue(1252), is not.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(447598), ConstantHashValue(1252))
                ' items(ConstantHashValue(2)) differs in every case: label, second text and both
                ' keys. The first key is ConstantHashValue(1433) in Cases 0 to 2,
                ' ConstantHashValue(1439) in Case 3, and ConstantHashValue(1587) in Cases 4 to 9.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(447626), GetString(453302), ConstantHashValue(1433), ConstantHashValue(1434), sendur1)
                ' FormatRaw, unlike FormatPlain, is used for the lines that head each sub-type
                ' block and the lines between them.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                ' firstSubType is declared without New or an initializer. AddItems is called on it
                ' directly and receives items and panel, so it works on the array created by the
                ' ReDim above, not on the caller's original one.
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                ' Both AddItems calls share the last four arguments: ConstantHashValue(1),
                ' ConstantHashValue(1256) and ConstantKeyValue(11), after ConstantHashValue(0).
                ' They differ only in the first two keys and the heading text. The call sits
                ' between direct assignments, so any slots it writes are visible to everything
                ' built after it.
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' The three BuildButtonSimple items after the sub-type blocks share builder key
                ' ConstantHashValue(15) and key ConstantHashValue(1257), and end with "",
                ' ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0). Only their
                ' texts and the ConstantHashValue(1554)/1555/1556 key differ.
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' This direct write runs after the first AddItems call and before the second. If
                ' the first call wrote slot ConstantHashValue(38), its value is replaced here. If
                ' the second call writes that slot, the second call's value is the one that
                ' remains.
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                ' Same pattern as firstSubType, with its own keys ConstantHashValue(1421) and
                ' ConstantHashValue(353) and its own heading text.
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                ' The second call gets the same items and panel as the first. Arrays are reference
                ' types, so any element it sets is in the array the caller gets back. Its keys and
                ' heading text are the same in all ten cases.
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' This item comes directly after the second AddItems call, just as
                ' items(ConstantHashValue(739)) comes after the first. Its key
                ' ConstantHashValue(1555) lies between ConstantHashValue(1554) and
                ' ConstantHashValue(1556) on its two siblings.
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' This FormatRaw with GetString(467965) sits between the second sub-type button
                ' and the third BuildButtonSimple item. Unlike the first two of those items, the
                ' third has no AddItems call before it.
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                ' This is the last item built before the case first calls SetOffsets, so none of
                ' the offset pairs set below is in force when it is built.
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' The three items from here to the next SetOffsets are built while panel holds
                ' these offsets. A new item placed among them is built with the same offsets.
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                ' This is the first item built under SetOffsets(ConstantHashValue(454),
                ' ConstantHashValue(137)). ConstantHashValue(454) is the same lookup that set
                ' count at the top of the case.
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                ' BuildButtonBasic takes five arguments and no trailing key, unlike
                ' BuildButtonWithHeight on the next line. Its second text GetString(449363) is
                ' shared with range buttons items(ConstantHashValue(71)) and
                ' items(ConstantHashValue(522)).
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                ' Passes ConstantHashValue(137) directly, the same key sendur1 holds.
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                ' The offsets set here apply to everything from here up to the
                ' SetOffsets(ConstantHashValue(728), ConstantHashValue(206)) call below. That
                ' includes both indented blocks.
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                ' Only the first offset value moved, from ConstantHashValue(454) to
                ' ConstantHashValue(125). ConstantHashValue(137) stays as the second value.
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                ' This FormatRaw with GetString(474586) is followed by a label and another raw
                ' line. All four items from the plain heading to that raw line are built outside
                ' any indent.
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                ' BuildLabelTextBasic gets middle key ConstantHashValue(1) and last key
                ' ConstantHashValue(1266). No other item in the module uses
                ' ConstantHashValue(1266).
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                ' This FormatRaw with GetString(473771) is the last outer-level item before the
                ' two typed buttons and their indented partners.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                ' Each of the two typed buttons is followed by one item built inside a
                ' BeginIndent/EndIndent pair. Keep each BeginIndent matched by its own EndIndent
                ' before the next typed button, or the indent carries over into the items that
                ' follow.
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                ' items(ConstantHashValue(112)) was built before this call, so it stays at the
                ' outer level and only the next button is indented.
                panel.BeginIndent()
                ' The text argument is empty, and the trailing keys ConstantHashValue(137),
                ' ConstantHashValue(1361), ConstantHashValue(12) are the same in both indented
                ' items.
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                ' Nothing here wraps these calls in Try/Finally. If BuildFullButtonHeight threw,
                ' EndIndent would not run, and panel, being ByRef, would return to the caller with
                ' the indent still open.
                panel.EndIndent()
                ' This has the same shape as items(ConstantHashValue(112)). Only the label
                ' GetString(460787), the keys ConstantHashValue(1558)/ConstantHashValue(1428) and
                ' the help GetString(458763) differ. ComposeText is an argument, so it runs and
                ' returns before BuildTypedButtonSimple is entered.
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                ' This opens the second indent pair, which again wraps a single item.
                panel.BeginIndent()
                ' This is the indented partner of items(ConstantHashValue(113)), with label
                ' GetString(458867). Its other arguments match items(ConstantHashValue(10)).
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                ' This closes the second pair. No indent is open again until the one around the
                ' separator.
                panel.EndIndent()
                ' Both values change here. ConstantHashValue(728) is also the first
                ' SetPageVisibility key in Cases 0, 2, 4, 6 and 7. ConstantHashValue(206) is the
                ' second value of the first two SetMargins calls. SetOffsets is not called again
                ' until after LayoutGridB, so LayoutDefault and the first SavePage run with this
                ' pair as the last one set.
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                ' This is the first item under the third offset pair. It starts the run of items
                ' that ends with the separator.
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                ' The middle key is ConstantHashValue(1), as in items(ConstantHashValue(213)). The
                ' last key ConstantHashValue(207) is used by no other item.
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                ' The label is pointed at index ConstantHashValue(28), the slot the separator
                ' fills two lines down. If the separator moves to another slot, this argument has
                ' to change with it.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                ' BuildLabelForIndex is given only ConstantHashValue(28), not the array, so it
                ' cannot read the separator text whether it runs before or after that slot is
                ' filled. The indent opened here wraps only the separator.
                panel.BeginIndent()
                ' The separator is built inside an indent pair like the two indented buttons
                ' above. The label for it stays outside the pair.
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                ' This is the third and last EndIndent before LayoutDefault. Every indent pair
                ' opened so far is closed when the layout helper receives panel.
                panel.EndIndent()
                ' LayoutDefault receives items and panel after every assignment above. It sees the
                ' items assigned so far and none of the ones below. Moving a builder across this
                ' call changes what it is given.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                ' These five builders take no arguments. Their output depends only on the panel
                ' state left by LayoutDefault, so they must stay after it.
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                ' The slots do not follow the letter order of the builders: BuildLabelA goes to
                ' ConstantHashValue(218), BuildLabelC to ConstantHashValue(98) and BuildLabelB to
                ' ConstantHashValue(27). The slot index, not the order of the calls, decides where
                ' each result sits in items.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' Unlike FormatPlain and FormatRaw, FormatDefault takes no text key, so nothing
                ' passed from this module can make it differ between cases.
                items(ConstantHashValue(471)) = panel.FormatDefault()
                ' ConstantHashValue(218) is used three ways in each case: as BuildLabelA's slot,
                ' as the first SetOffsets value after LayoutGridB, and as the first key of the
                ' second SetPageVisibility call.
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                ' This is the last item before the first SavePage. Its slot ConstantHashValue(136)
                ' is also the first argument of LayoutColumns on the last page.
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' Page boundary. The items below are built after SavePage and after the new
                ' margins on the next line.
                panel.SavePage()
                ' Margins for the title rows. Every MakeTitle below uses them.
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                ' The titles share every argument except their text: ConstantHashValue(15),
                ' ConstantHashValue(210), ConstantHashValue(211) and three ConstantHashValue(0).
                ' The footers further down use the same list with ConstantHashValue(219) in place
                ' of ConstantHashValue(211).
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(453211) is used four times in each case: as the label of the second
                ' range button, as this title, in footer items(ConstantHashValue(42)) and in
                ' column button items(ConstantHashValue(115)). Changing that one key changes all
                ' four.
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(459061) fills this slot in Cases 0 to 7. Cases 8 and 9 put
                ' GetString(530432) here.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The text of items(ConstantHashValue(274)) is the title that differs most across
                ' cases. It is GetString(459008) only in Case 0.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(459008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This title shares GetString(459012) with footer items(ConstantHashValue(474)).
                ' The two differ in slot, in ConstantHashValue(211) against
                ' ConstantHashValue(219), and in the margins set before each.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This is the last title in Case 0. In Cases 8 and 9 a seventh title,
                ' items(ConstantHashValue(299)), is built between items(ConstantHashValue(274))
                ' and items(ConstantHashValue(472)), so this title is the seventh one built there.
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This FormatPlain with GetString(459194) is assigned before LayoutGridB runs, so
                ' it is in the array that the grid layout receives.
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                ' The builder key is ConstantHashValue(12), as on the indented buttons, but here
                ' both texts are set and the middle keys are ConstantHashValue(187) and
                ' ConstantHashValue(0). The last key ConstantHashValue(141) is also the second
                ' argument of LayoutColumns.
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB runs after the titles, the plain line and
                ' items(ConstantHashValue(48)) are set. Items added to this page after the call
                ' are not part of what it is given.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                ' These offsets come after the grid layout, so they do not affect anything
                ' LayoutGridB placed.
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                ' This is the only item built under SetOffsets(ConstantHashValue(218),
                ' ConstantHashValue(584)) before the next SavePage. SetOffsets is not called again
                ' later in the case.
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                ' Second page boundary. The label, indexed button and offset label that follow
                ' belong to the next page.
                panel.SavePage()
                ' This is the one BuildLabelTextBasic call in the module whose middle key is
                ' ConstantHashValue(0). The other two pass ConstantHashValue(1).
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                ' BuildIndexedButtonBasic takes no arguments, so the call that builds this item is
                ' the same in all ten cases.
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                ' Only the offset label is indented. The basic label and indexed button above stay
                ' at the outer level.
                panel.BeginIndent()
                ' BuildLabelTextOffset takes the BuildLabelTextBasic arguments plus a fourth one,
                ' ConstantHashValue(261). Its key ConstantHashValue(1273) comes right after
                ' ConstantHashValue(1272) on items(ConstantHashValue(111)).
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                ' This closes the fourth and last indent pair of the case. In every case, each
                ' BeginIndent is closed before the next SavePage runs.
                panel.EndIndent()
                ' This second SetPageVisibility call is identical in all ten cases, unlike the
                ' first one at the top of each case.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                ' Like TextHeadingC, TextHeadingE takes no arguments. It is the last item on this
                ' page.
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' Third page boundary, followed by margins for the footer rows.
                panel.SavePage()
                ' The first margin value moves from ConstantHashValue(339) to
                ' ConstantHashValue(303), and ConstantHashValue(206) is kept.
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' Footers reuse four title texts, including GetString(458953) and
                ' GetString(453211). They differ from the titles only in ConstantHashValue(219).
                ' These four footers do not change between cases.
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The footer slot ConstantHashValue(474) and the title slot ConstantHashValue(472)
                ' hold the two items built from GetString(459012).
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(459488) is the one footer text that no title in any case uses. The
                ' other three footer texts each match one of the titles.
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This FormatPlain with GetString(459557) is the last item before the fourth
                ' SavePage.
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                ' Fourth page boundary. The margins below apply to the four full buttons and
                ' everything after them.
                panel.SavePage()
                ' SetMargins is not called again after this point. These margins cover the four
                ' full buttons, the column span and the three buttons after it.
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' items(ConstantHashValue(85)) is the only one of these four buttons whose label
                ' changes by case. It is GetString(459639) in Cases 0 to 3, GetString(494812) in
                ' Cases 4, 6 and 7, and GetString(520516) in Cases 5, 8 and 9.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459639), GetString(459611))
                ' GetString(459602) and GetString(459598) are used by no other item.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                ' The second text GetString(451726) is the label of the range buttons
                ' items(ConstantHashValue(13)) and items(ConstantHashValue(398)).
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                ' The second text GetString(456317) is the label of the range buttons
                ' items(ConstantHashValue(14)) and items(ConstantHashValue(520)). All four full
                ' buttons are built before BackupPage, outside the column span.
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' From BackupPage to RestoreBackup is one bracketed span. The steps run in order:
                ' BackupPage, RestorePage, LayoutColumns with three keys, four BuildButtonBasic
                ' items, then RestoreBackup. Items meant for the column layout must stay inside
                ' the span. Both flags are ConstantHashValue(1) <> 0.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                ' In every case RestorePage comes directly after BackupPage and before
                ' LayoutColumns, with no item built between the three calls.
                panel.RestorePage()
                ' ConstantHashValue(116) is also the second margin value just set and the last key
                ' of the typed buttons items(ConstantHashValue(112)) and
                ' items(ConstantHashValue(113)). ConstantHashValue(136) is the slot of
                ' TextHeadingC on the first page.
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                ' All four column buttons share builder key ConstantHashValue(7) and last key
                ' ConstantHashValue(223). Labels GetString(453211) and GetString(452975) also
                ' appear on the range buttons near the top.
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                ' The keys ConstantHashValue(703) and ConstantHashValue(704) on the first two
                ' column buttons appear in no other item.
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                ' Both texts appear earlier. GetString(453211) is the second range button's label
                ' and a title text, and GetString(452781) is the plain heading
                ' items(ConstantHashValue(23)).
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                ' Everything after this line is built outside the column span.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                ' This is the first item after RestoreBackup. It comes before the three
                ' BuildButtonSimple items that end the case.
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                ' These three BuildButtonSimple items share ConstantHashValue(223), an empty text,
                ' ConstantHashValue(160), ConstantHashValue(0) and ConstantHashValue(309).
                ' items(ConstantHashValue(52)) repeats the second text and key of
                ' items(ConstantHashValue(60)) inside the span.
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' The keys run ConstantHashValue(1274), ConstantHashValue(1275),
                ' ConstantHashValue(1276) across items(ConstantHashValue(52)), this item and the
                ' next.
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' This is the last item of Case 0. It is written after LayoutDefault and
                ' LayoutGridB have returned and after the column span has closed.
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' VB cases never fall through, and nothing follows End Select, so Exit Sub only
                ' makes the return explicit. Code added after End Select would be skipped by every
                ' case while these stay.
                Exit Sub
            ' Same as Case 0 except the first SetPageVisibility key (ConstantHashValue(659)),
            ' items(ConstantHashValue(6)) and (105), the second range button text, the
            ' FormatWithCount text, items(ConstantHashValue(2)) and the text of title
            ' items(ConstantHashValue(274)).
            Case 1
                ' This case runs when selector is ConstantHashValue(758) + 1. From here to Exit
                ' Sub the steps follow Case 0's order one for one.
                title = GetString(431006)
                ' count gets its value before ReDim reads it, so the count the caller passed in
                ' never sizes the array.
                count = ConstantHashValue(454)
                ' ReDim on a ByRef parameter rebinds the caller's variable. From this point the
                ' caller's old array can no longer be reached through items.
                ReDim items(count + ConstantHashValue(1) - 1)
                ' ConstantHashValue(659) is used only by this case.
                panel.SetPageVisibility(ConstantHashValue(659), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Each Case block is its own scope in VB, so hit, pln and the other locals can be
                ' declared again here without clashing with Case 0's.
                Dim hit As String = GetString(453643)
                ' This is the same two-part join as in Case 0. GetString(453838) is the separator
                ' in every join in the module.
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                ' VB evaluates the arguments before making the call. ComposeText therefore runs
                ' first, and FormatCellWithValue receives its result as the third argument.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' Cases 0 to 3 all pair ConstantHashValue(1218) with the strings
                ' GetString(454025)/GetString(454097). Case 1 matches Case 0 on all four text
                ' items.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1218), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(454025), ConstantHashValue(1218), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(454097), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                ' The typed button and its help text are unchanged from Case 0. As with every
                ' composed argument, ComposeText finishes before BuildTypedButtonSimple is
                ' entered.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Label GetString(466181) and keys
                ' ConstantHashValue(1603)/ConstantHashValue(1604). Case 2 uses the same call.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(466181), ConstantHashValue(0), ConstantHashValue(1603), ConstantHashValue(1604), "", ConstantHashValue(265))
                ' Typed button rather than Case 0's BuildFullButtonSize. The third argument is
                ' ConstantHashValue(1) here and in Cases 2 and 3, and ConstantHashValue(0) in
                ' Cases 4 to 9.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(1), ConstantHashValue(1605), ConstantHashValue(1606), "", ConstantHashValue(265))
                ' From here on the block matches Case 0 up to the second range button.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                ' The first range button uses builder key ConstantHashValue(3) and keys
                ' ConstantHashValue(174)/ConstantHashValue(1250). The second range button uses
                ' ConstantHashValue(4) and ConstantHashValue(43) in the first and fourth
                ' positions.
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' GetString(466488) replaces Case 0's GetString(453302). The last key stays
                ' ConstantHashValue(176).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(466488), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                ' Traced through with X = GetString(453624) and parts P1 to P4 joined by S, the
                ' text passed to items(ConstantHashValue(518)) is X P1 S P2 S P3 S P4. No
                ' separator follows the prefix.
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                ' The last key ConstantHashValue(264) is shared with
                ' items(ConstantHashValue(152)). It differs from ConstantHashValue(265), which
                ' both typed buttons in slots 6 and 105 use in this case.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                ' From here consult1 holds GetString(449450). Its first value survives only inside
                ' the text already given to items(ConstantHashValue(518)).
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                ' With C', N', M' and K for the four parts and X for the prefix added at the call,
                ' items(ConstantHashValue(152)) receives X C' S N' S M' S K.
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                ' Case 1's range-button block matches Case 0's except for the second text of
                ' items(ConstantHashValue(24)).
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' sendur1 is read once, two lines down, and nothing changes it in between.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text. The count key ConstantHashValue(1252) is unchanged.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(465412), ConstantHashValue(1252))
                ' Keeps Case 0's first key ConstantHashValue(1433) but has its own texts and
                ' second key ConstantHashValue(1607).
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(465566), GetString(465635), ConstantHashValue(1433), ConstantHashValue(1607), sendur1)
                ' This FormatRaw with GetString(447720) and its slot are the same in all ten
                ' cases. It is the last line before the first AddItems call.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                ' firstSubType is a new local of this Case block. Only one case runs per call, so
                ' no other case's variable of the same name plays any part here.
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                ' The nine arguments are the same as in Case 0. The fourth and fifth, items and
                ' panel, are the only ones that are not keys or text.
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                ' Like the two BuildButtonSimple items before it, the third sub-type button is the
                ' same in every case.
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' This is the first offset pair, and it is the same in all cases. The items built
                ' under it are unchanged from Case 0.
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' LayoutDefault receives the array reference, so it sees every slot written so far
                ' in this case, including any that AddItems filled.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' This is the first of four SavePage calls in the case, made right after
                ' TextHeadingC.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title text GetString(463790), shared with Case 2 only.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(463790), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB is passed ConstantHashValue(85), the same key that later serves as
                ' the slot of the first full button on the last page.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                ' Unlike the first SetPageVisibility call, this one uses no key that depends on
                ' the case.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459639), GetString(459611))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' BackupPage and RestoreBackup both take ConstantHashValue(1) <> 0, which is
                ' worked out again on each call.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                ' RestoreBackup closes the column span. The four column buttons are the only items
                ' built between BackupPage and here.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 1 returns here, having set title, count, items and panel through their
                ' ByRef parameters.
                Exit Sub
            ' Same as Case 1 except the first SetPageVisibility key (back to
            ' ConstantHashValue(728)), the FormatWithCount text and items(ConstantHashValue(2)).
            Case 2
                ' This case runs when selector is ConstantHashValue(758) + 2. Most of it repeats
                ' Case 1.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' Same key as Cases 0, 4, 6 and 7. Case 1, which this case otherwise follows, uses
                ' ConstantHashValue(659).
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' hit and pln are read from the same keys here as in Cases 0, 1 and 4 to 9. Case 3
                ' keeps these values in acn and sgt.
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                ' This cell item is identical in all ten cases: ConstantHashValue(0),
                ' ConstantHashValue(1244), the composed text, then ConstantHashValue(137).
                ' ConstantHashValue(1), its slot, is also the addend in the ReDim bound.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' As in Cases 0, 1 and 3, the first-argument key of the text items is
                ' ConstantHashValue(1218).
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1218), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(454025), ConstantHashValue(1218), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(454097), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Same arguments as Case 1 for both items(ConstantHashValue(6)) and
                ' items(ConstantHashValue(105)).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(466181), ConstantHashValue(0), ConstantHashValue(1603), ConstantHashValue(1604), "", ConstantHashValue(265))
                ' The third argument here is ConstantHashValue(1), while
                ' items(ConstantHashValue(6)) on the line before passes ConstantHashValue(0). The
                ' two typed buttons therefore differ in that argument as well as in label and
                ' keys, though both end with ConstantHashValue(265).
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(1), ConstantHashValue(1605), ConstantHashValue(1606), "", ConstantHashValue(265))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second text is GetString(466488), as in Case 1. Up to this point Case 2
                ' differs from Case 1 only in its first SetPageVisibility key.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(466488), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                ' The four-part join and the first help text are the same in every case.
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                ' The second help text is also the same in every case. Only the name of the local
                ' holding the first part differs, in Case 3.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' Every case sets sendur1 from ConstantHashValue(137) in the same way.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(489476), ConstantHashValue(1252))
                ' Second text GetString(489699) is shared with Case 3's
                ' items(ConstantHashValue(2)). The second key ConstantHashValue(1608) is used only
                ' here.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(489638), GetString(489699), ConstantHashValue(1433), ConstantHashValue(1608), sendur1)
                ' From here to Exit Sub, Case 2 makes the same calls with the same arguments as
                ' Case 1, including title text GetString(463790) and label GetString(459639).
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                ' ConstantKeyValue(11) is the one argument that comes from ConstantKeyValue rather
                ' than ConstantHashValue. Both AddItems calls in every case pass the same value
                ' for it.
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' The same four SetOffsets pairs, in the same order, are used in all ten cases.
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                ' The typed buttons and their indented partners do not change between cases.
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                ' The third offset pair stays in force through LayoutDefault and the first
                ' SavePage.
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' The first argument of LayoutDefault is ConstantHashValue(1), the same key used
                ' for the visibility flag and in the ReDim bound.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' The page is saved after the five builders that take no arguments and before the
                ' title margins are set.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Same title text as Case 1.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(463790), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The last argument of LayoutGridB is ConstantHashValue(1), the same key as the
                ' first argument of LayoutDefault.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                ' This visibility call comes after the fourth indent pair closes and before
                ' TextHeadingE.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' The label GetString(459639) is shared with Cases 0, 1 and 3.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459639), GetString(459611))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is built the same way as in every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                ' After this call the three closing BuildButtonSimple items are built outside the
                ' span.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 2 returns here. Its title items(ConstantHashValue(274)) matches Case 1, and
                ' items(ConstantHashValue(2)) is its main difference from that case.
                Exit Sub
            ' This case assigns no items(ConstantHashValue(6)), so that slot stays Nothing. It is
            ' also the only case that fills items(ConstantHashValue(12)), and the only one with
            ' last key ConstantHashValue(1192) on the second range button. Its local names differ
            ' from the other cases, but they are read from the same string keys.
            Case 3
                ' This case runs when selector is ConstantHashValue(758) + 3.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ' The bound is the same as in every case, although this case fills one slot that
                ' no other case fills and leaves slot ConstantHashValue(6) empty. The array length
                ' does not follow the number of items built.
                ReDim items(count + ConstantHashValue(1) - 1)
                ' ConstantHashValue(169) is used only by this case.
                panel.SetPageVisibility(ConstantHashValue(169), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' acn and sgt play the roles hit and pln play elsewhere, with the same keys and
                ' the same joining order.
                Dim acn As String = GetString(453643)
                ' sgt is built exactly as pln is in the other cases: GetString(453787), the
                ' separator, then acn.
                Dim sgt As String = GetString(453787) + GetString(453838) + acn
                ' sgt is passed where the other cases pass pln, so the composed text and the cell
                ' item are the same as in those cases.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(sgt, ""), ConstantHashValue(137))
                ' The text items match Cases 0 to 2.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1218), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(454025), ConstantHashValue(1218), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(454097), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' items(ConstantHashValue(105)) matches Cases 1 and 2. Nothing before it fills
                ' items(ConstantHashValue(6)).
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(1), ConstantHashValue(1605), ConstantHashValue(1606), "", ConstantHashValue(265))
                ' The headings from here to the range buttons are the same as in every other case.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' GetString(453302) as in Case 0, but with last key ConstantHashValue(1192) in
                ' place of ConstantHashValue(176).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(453302), ConstantHashValue(43), ConstantHashValue(1192))
                ' This plain heading is the same as in Case 0 and comes before the first help
                ' text.
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                ' asked1 is read from the same key as consult1 in the other cases. It is
                ' reassigned below in the same place.
                Dim asked1 As String = GetString(453348)
                ' orig1, nomlife1 and com1 keep the names and keys they have in the other cases.
                ' Only the first part is named asked1.
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                ' Same four-part join as in the other cases, written to sgt instead of pln.
                sgt = asked1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                ' The text passed is GetString(453624) followed by the four-part sgt, which is the
                ' same text the other cases pass.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + sgt, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                ' From here asked1 holds GetString(449450). Its first value lives on only inside
                ' the text given to items(ConstantHashValue(518)).
                asked1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                ' country1 is read once, as the last part of the second join.
                Dim country1 As String = GetString(447517)
                ' The second join again drops orig1 and appends country1.
                sgt = asked1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                ' This is the same second help item as in every other case, built from sgt.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + sgt, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' In this case sendur1 is read twice, by items(ConstantHashValue(2)) and by
                ' items(ConstantHashValue(12)), and nothing changes it between the two reads.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(478930), ConstantHashValue(1252))
                ' First key ConstantHashValue(1439) is used only here. Second key
                ' ConstantHashValue(1609) is shared with items(ConstantHashValue(12)) on the next
                ' line, and both take sendur1.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(479165), GetString(489699), ConstantHashValue(1439), ConstantHashValue(1609), sendur1)
                ' Extra button with second text GetString(465635), the second text of Case 1's
                ' items(ConstantHashValue(2)), and key ConstantHashValue(1441). The slot must stay
                ' within the array bound set by the ReDim above, like every other index.
                items(ConstantHashValue(12)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(477430), GetString(465635), ConstantHashValue(1441), ConstantHashValue(1609), sendur1)
                ' After the extra button, the case rejoins the shared sequence. Every line from
                ' here up to the fourth title matches Case 0.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                ' This sub-type call is the same as in all other cases, and it comes after the
                ' extra slot ConstantHashValue(12) has been written.
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' The offset pairs and the items built under them match Case 0.
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' When LayoutDefault runs in this case, slot ConstantHashValue(12) is filled and
                ' slot ConstantHashValue(6) is not, unless a helper called earlier wrote it.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                ' The title margins and the first three titles are the same as in Case 0.
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title text GetString(475286) is used only by this case.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(475286), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB gets this case's fourth title, GetString(475286), along with the
                ' shared titles.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' The label is GetString(459639), as in Cases 0 to 2.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459639), GetString(459611))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is identical to that of every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 3 returns. It is the only case that leaves items(ConstantHashValue(6))
                ' unassigned here and the only one that fills items(ConstantHashValue(12)).
                Exit Sub
            ' The first SetPageVisibility key matches Case 0. The text items,
            ' items(ConstantHashValue(6)), items(ConstantHashValue(105)), the FormatWithCount
            ' text, items(ConstantHashValue(2)), title items(ConstantHashValue(274)) and the
            ' items(ConstantHashValue(85)) label all differ.
            Case 4
                ' This case runs when selector is ConstantHashValue(758) + 4. It is the first case
                ' whose items(ConstantHashValue(2)) uses ConstantHashValue(1587) as its first key.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' The first SetPageVisibility key is the same as in Case 0.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                ' The cell item is identical to every other case. Case 4's changes to the text
                ' items start on the next line.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' Here the first-argument key is ConstantHashValue(579), shared with Cases 7 and
                ' 8. ConstantHashValue(1245) on the paired item is unchanged.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(579), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The paired item keeps ConstantHashValue(1245) and GetString(454062). In the
                ' first pair only items(ConstantHashValue(204)) changed.
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Strings GetString(479800)/GetString(479865), shared with Cases 6 and 7.
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(479800), ConstantHashValue(579), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Case 7 uses the same three values for this pair. Case 6 pairs these strings with
                ' ConstantHashValue(1361) instead.
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(479865), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' The heading is the same as in every case.
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Same label as Case 0, but keys ConstantHashValue(1610)/ConstantHashValue(1611)
                ' and ConstantHashValue(708) as the last key.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452733), ConstantHashValue(0), ConstantHashValue(1610), ConstantHashValue(1611), "", ConstantHashValue(708))
                ' Keys ConstantHashValue(1248)/ConstantHashValue(1249) with
                ' ConstantHashValue(278), the same call as in Cases 6 and 7.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(0), ConstantHashValue(1248), ConstantHashValue(1249), "", ConstantHashValue(278))
                ' The plain headings GetString(452781) and GetString(452760) are untouched by the
                ' per-case changes made to the two typed buttons just above.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second text GetString(453302) and the last key ConstantHashValue(176) are
                ' the same as in Cases 0 and 5.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(453302), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                ' The first help text is identical to Case 0's. Case 4's differences lie in other
                ' items, not in this one.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' sendur1 and items(ConstantHashValue(44)) both end with ConstantHashValue(137).
                ' Only items(ConstantHashValue(2)) gets it through the local.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(501132), ConstantHashValue(1252))
                ' From this case on, the first key is ConstantHashValue(1587). Second text
                ' GetString(499825) is shared with Cases 5 and 6.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(501510), GetString(499825), ConstantHashValue(1587), ConstantHashValue(1612), sendur1)
                ' From this raw heading to LayoutDefault, Case 4 matches Case 0 step for step.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                ' This sub-type call is unchanged. It comes after this case's
                ' items(ConstantHashValue(2)), which differs from Case 0's.
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                ' In all ten cases the first values of the four offset pairs run
                ' ConstantHashValue(454), ConstantHashValue(125), ConstantHashValue(728),
                ' ConstantHashValue(218).
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                ' The first value ConstantHashValue(728) matches this case's first
                ' SetPageVisibility key. That is not true in Cases 1, 3, 5, 8 and 9.
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' LayoutDefault runs after the separator in every case. Between cases, the array
                ' it receives differs only in the slots filled differently above.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The title GetString(453211) is the same as the label of the range button
                ' items(ConstantHashValue(24)) built earlier in this case.
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(505363) is shared with Cases 6 and 7. Case 8 moves it to
                ' items(ConstantHashValue(299)).
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(505363), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB gets items(ConstantHashValue(274)) holding GetString(505363), the
                ' text that Case 8 places in items(ConstantHashValue(299)) instead.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' GetString(494812) replaces GetString(459639), as in Cases 6 and 7.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(494812), GetString(459611))
                ' Apart from the items(ConstantHashValue(85)) label, the last page is the same as
                ' in Case 0.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' No case changes anything between BackupPage and RestoreBackup.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 4 returns. The two later items it changed, items(ConstantHashValue(274))
                ' and items(ConstantHashValue(85)), have the same values in Cases 6 and 7.
                Exit Sub
            ' The first SetPageVisibility key is ConstantHashValue(316). It uses the
            ' ConstantHashValue(1361) text-item key, the GetString(517457)/GetString(517536)
            ' strings, its own items(ConstantHashValue(6)), and the
            ' ConstantHashValue(1559)/ConstantHashValue(1560) form of
            ' items(ConstantHashValue(105)).
            Case 5
                ' This case runs when selector is ConstantHashValue(758) + 5.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' ConstantHashValue(316) is used only by this case.
                panel.SetPageVisibility(ConstantHashValue(316), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' hit and pln repeat Case 0 exactly. Case 5 differs first at the text items.
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' First-argument key ConstantHashValue(1361), shared with Cases 6 and 9.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1361), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' ConstantHashValue(1245) on the second item of each pair is unchanged. Only the
                ' first item of each pair moved to ConstantHashValue(1361).
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Strings GetString(517457)/GetString(517536), shared with Cases 8 and 9.
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(517457), ConstantHashValue(1361), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' The strings GetString(517457)/GetString(517536) appear only in the second text
                ' pair of Cases 5, 8 and 9.
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(517536), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Keys ConstantHashValue(1613)/ConstantHashValue(1614) with last key
                ' ConstantHashValue(158) are used only here.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452733), ConstantHashValue(0), ConstantHashValue(1613), ConstantHashValue(1614), "", ConstantHashValue(158))
                ' Keys ConstantHashValue(1559)/ConstantHashValue(1560) with
                ' ConstantHashValue(160), the same call as in Cases 8 and 9.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(0), ConstantHashValue(1559), ConstantHashValue(1560), "", ConstantHashValue(160))
                ' The plain headings after the typed buttons are the same as in every case.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' As in Cases 0 and 4, the second range button uses GetString(453302) and
                ' ConstantHashValue(176).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(453302), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' sendur1 holds ConstantHashValue(137), as in every case.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(523604), ConstantHashValue(1252))
                ' Second key ConstantHashValue(1615) is used only here.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(523835), GetString(499825), ConstantHashValue(1587), ConstantHashValue(1615), sendur1)
                ' From this raw heading through the first page, Case 5 matches Case 0.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                ' The second offset pair is unchanged. The indented buttons under it pass
                ' ConstantHashValue(1361), the same key this case uses for its text items.
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' In this case LayoutDefault receives the ConstantHashValue(1361) text items and
                ' this case's typed buttons in slots 6 and 105.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(521375) is shared with Case 9, where it moves to
                ' items(ConstantHashValue(299)).
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(521375), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The titles after the fourth match every case except 8 and 9, which insert
                ' items(ConstantHashValue(299)) before this one.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB receives GetString(521375) in items(ConstantHashValue(274)). Case 9
                ' instead places that text in items(ConstantHashValue(299)).
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                ' This second visibility call is the same as in all other cases. Only the first
                ' one at the top of the case changed.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' GetString(520516), shared with Cases 8 and 9.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(520516), GetString(459611))
                ' The three full buttons after items(ConstantHashValue(85)) do not vary by case.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is identical to that of every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 5 returns. Its text strings, items(ConstantHashValue(105)) and
                ' items(ConstantHashValue(85)) label are shared with Cases 8 and 9.
                Exit Sub
            ' Same SetPageVisibility key as Case 0. It mixes the ConstantHashValue(1361) text-item
            ' key with the GetString(479800)/GetString(479865) strings. Case 7 differs from this
            ' case only in the text-item key and items(ConstantHashValue(2)).
            Case 6
                ' This case runs when selector is ConstantHashValue(758) + 6.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' The first SetPageVisibility key is the same as in Cases 0, 2, 4 and 7.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' ConstantHashValue(1361) here, where Case 7 uses ConstantHashValue(579) with the
                ' same strings.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1361), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The paired item keeps ConstantHashValue(1245) and GetString(454062).
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Together these pair ConstantHashValue(1361) with GetString(479800), a
                ' combination no other case uses.
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(479800), ConstantHashValue(1361), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' GetString(479865) with ConstantHashValue(1245) is identical in Cases 4, 6 and 7.
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(479865), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Label GetString(466181) with keys
                ' ConstantHashValue(1616)/ConstantHashValue(1617) and ConstantHashValue(191). Case
                ' 7 uses the same call.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(466181), ConstantHashValue(0), ConstantHashValue(1616), ConstantHashValue(1617), "", ConstantHashValue(191))
                ' This is the same call as in Cases 4 and 7, with keys
                ' ConstantHashValue(1248)/ConstantHashValue(1249) and last key
                ' ConstantHashValue(278).
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(0), ConstantHashValue(1248), ConstantHashValue(1249), "", ConstantHashValue(278))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' Second text GetString(466488), as in Cases 1, 2, 7, 8 and 9.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(466488), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' As in every case, sendur1 holds ConstantHashValue(137) and is read once.
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(515365), ConstantHashValue(1252))
                ' Second key ConstantHashValue(1618) is used only here.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(515444), GetString(499825), ConstantHashValue(1587), ConstantHashValue(1618), sendur1)
                ' From here until the fourth title, Case 6 matches Case 0.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                ' The second offset pair is the same in all cases.
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' LayoutDefault receives Case 6's typed buttons and text items, set above.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(505363) is also used in Cases 4 and 7 here, and in Case 8 in slot
                ' ConstantHashValue(299).
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(505363), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB's arguments are identical in every case.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                ' The second visibility call is the same as in all other cases.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Same label as Cases 4 and 7.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(494812), GetString(459611))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is identical to that of every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 6 returns. Case 7 differs from it only in the text-item key and in
                ' items(ConstantHashValue(2)) and the FormatWithCount text.
                Exit Sub
            ' Same as Case 6 except the ConstantHashValue(579) text-item key, the FormatWithCount
            ' text and items(ConstantHashValue(2)).
            Case 7
                ' This case runs when selector is ConstantHashValue(758) + 7.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' The first SetPageVisibility key is the same as in Case 6.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' ConstantHashValue(579) here, where Case 6 uses ConstantHashValue(1361) with the
                ' same strings.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(579), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The paired item is the same as in every case.
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Together these pair ConstantHashValue(579) with GetString(479800), the same
                ' combination as in Case 4.
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(479800), ConstantHashValue(579), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(479865), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Same call as Case 6.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(466181), ConstantHashValue(0), ConstantHashValue(1616), ConstantHashValue(1617), "", ConstantHashValue(191))
                ' items(ConstantHashValue(105)) is the same call as in Cases 4 and 6.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(0), ConstantHashValue(1248), ConstantHashValue(1249), "", ConstantHashValue(278))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second text is GetString(466488), as in Case 6.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(466488), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' As in the other cases, sendur1 holds ConstantHashValue(137).
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(538545), ConstantHashValue(1252))
                ' Second text GetString(536748) and second key ConstantHashValue(1619) are used
                ' only here.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(538621), GetString(536748), ConstantHashValue(1587), ConstantHashValue(1619), sendur1)
                ' From this raw heading onward, Case 7 makes the same calls as Case 6 until Exit
                ' Sub.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' LayoutDefault receives the ConstantHashValue(579) text items of this case.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(459061), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This title text is the same as in Cases 4 and 6.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(505363), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB's arguments are the same as in all cases.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' The label GetString(494812) is shared with Cases 4 and 6.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(494812), GetString(459611))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is identical to that of every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 7 returns after the same closing buttons as every case.
                Exit Sub
            ' The first SetPageVisibility key is ConstantHashValue(158). This case and Case 9 are
            ' the only ones that change title items(ConstantHashValue(120)) and add a seventh
            ' title, items(ConstantHashValue(299)).
            Case 8
                ' This case runs when selector is ConstantHashValue(758) + 8.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' ConstantHashValue(158) is used only by this case.
                panel.SetPageVisibility(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' hit and pln repeat Case 0's values.
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' ConstantHashValue(579) with the GetString(517457)/GetString(517536) strings. No
                ' other case combines the two.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(579), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The paired item is unchanged.
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' This pairs ConstantHashValue(579) with GetString(517457).
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(517457), ConstantHashValue(579), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' GetString(517536) with ConstantHashValue(1245) is the same as in Cases 5 and 9.
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(517536), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Keys ConstantHashValue(1620)/ConstantHashValue(1621). Case 9 keeps
                ' ConstantHashValue(1620) but uses ConstantHashValue(1623).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(466181), ConstantHashValue(0), ConstantHashValue(1620), ConstantHashValue(1621), "", ConstantHashValue(191))
                ' Same call as Cases 5 and 9.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(0), ConstantHashValue(1559), ConstantHashValue(1560), "", ConstantHashValue(160))
                ' The plain headings after the typed buttons are the same as in every case.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second text is GetString(466488), as in Cases 6, 7 and 9.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(466488), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' As in the other cases, sendur1 holds ConstantHashValue(137).
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(555243), ConstantHashValue(1252))
                ' Both texts and second key ConstantHashValue(1622) are used only here.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(555206), GetString(555447), ConstantHashValue(1587), ConstantHashValue(1622), sendur1)
                ' From this raw heading through the first page, Case 8 matches Case 0.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' LayoutDefault receives this case's text items and typed buttons.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(530432) replaces GetString(459061) only here and in Case 9.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(530432), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The fourth title uses GetString(530712), which is shared only with Case 9.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(530712), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' items(ConstantHashValue(299)) is assigned only in Cases 8 and 9. In every other
                ' case it is left as the ReDim made it, unless one of the layout helpers writes
                ' it. It carries the GetString(505363) text that Cases 4, 6 and 7 put in
                ' items(ConstantHashValue(274)).
                items(ConstantHashValue(299)) = panel.MakeTitle(GetString(505363), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The titles from here on are the same as in every case.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Here LayoutGridB receives seven titles where the other cases, 0 to 7, give it
                ' six.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Same label as Cases 5 and 9.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(520516), GetString(459611))
                ' The three full buttons after items(ConstantHashValue(85)) are the same as in
                ' every case.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is identical to that of every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Case 8 returns. It is one of the two cases that fill
                ' items(ConstantHashValue(299)).
                Exit Sub
            ' Same structure as Case 8, with the ConstantHashValue(1361) text-item key, its own
            ' SetPageVisibility key and items(ConstantHashValue(6)) keys, and GetString(521375) as
            ' the seventh title.
            Case 9
                ' This case runs when selector is ConstantHashValue(758) + 9.
                title = GetString(431006)
                count = ConstantHashValue(454)
                ReDim items(count + ConstantHashValue(1) - 1)
                ' ConstantHashValue(364) is used only by this case.
                panel.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' hit and pln repeat Case 0's values.
                Dim hit As String = GetString(453643)
                Dim pln As String = GetString(453787) + GetString(453838) + hit
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ComposeText(pln, ""), ConstantHashValue(137))
                ' ConstantHashValue(1361) with the GetString(517457)/GetString(517536) strings,
                ' the same pairing as Case 5.
                items(ConstantHashValue(204)) = panel.BuildTextItem(GetString(453964), ConstantHashValue(1361), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' The paired item is unchanged.
                items(ConstantHashValue(821)) = panel.BuildTextItem(GetString(454062), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' ConstantHashValue(1361) is paired with GetString(517457), as in Case 5.
                items(ConstantHashValue(164)) = panel.BuildTextItem(GetString(517457), ConstantHashValue(1361), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextItem(GetString(517536), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetString(454094))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(454157), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ComposeText(GetString(454539), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetString(454645))
                ' Keeps Case 8's ConstantHashValue(1620) but changes the second key to
                ' ConstantHashValue(1623).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(466181), ConstantHashValue(0), ConstantHashValue(1620), ConstantHashValue(1623), "", ConstantHashValue(191))
                ' This is the same call as in Cases 5 and 8.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(452683), ConstantHashValue(0), ConstantHashValue(1559), ConstantHashValue(1560), "", ConstantHashValue(160))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(452781))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(452760))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(452975), GetString(453223), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second text is GetString(466488), as in Case 8.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(453211), GetString(466488), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(453249))
                Dim consult1 As String = GetString(453348)
                Dim orig1 As String = GetString(453325)
                Dim nomlife1 As String = GetString(453439)
                Dim com1 As String = GetString(453488)
                pln = consult1 + GetString(453838) + orig1 + GetString(453838) + nomlife1 + GetString(453838) + com1
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(453440), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(453607), GetString(451722), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(ConstantHashValue(88), GetString(456599), GetString(451722), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(650))
                consult1 = GetString(449450)
                nomlife1 = GetString(449421)
                com1 = GetString(449532)
                Dim country1 As String = GetString(447517)
                pln = consult1 + GetString(453838) + nomlife1 + GetString(453838) + com1 + GetString(453838) + country1
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(447489), GetString(453624) + pln, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(451726), GetString(451722), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(ConstantHashValue(458), GetString(456317), GetString(451722), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(ConstantHashValue(644), GetString(456409), GetString(456597), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(ConstantHashValue(648), GetString(455145), GetString(449363), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(447613))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(ConstantHashValue(1), ConstantHashValue(1185))
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(ConstantHashValue(12), ConstantHashValue(1251))
                ' As in the other cases, sendur1 holds ConstantHashValue(137).
                Dim sendur1 As Integer = ConstantHashValue(137)
                ' Case-specific text key.
                items(ConstantHashValue(678)) = panel.FormatWithCount(GetString(542770), ConstantHashValue(1252))
                ' Both texts and second key ConstantHashValue(1624) are used only here.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(542836), GetString(542908), ConstantHashValue(1587), ConstantHashValue(1624), sendur1)
                ' From this raw heading through the first page, Case 9 matches Case 0.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetString(447720))
                Dim firstSubType As PriorDistributionBuilder.BAPSubType
                firstSubType.AddItems(ConstantHashValue(1418), ConstantHashValue(158), GetString(447944), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(468657), GetString(468632), ConstantHashValue(1257), ConstantHashValue(1554), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetString(468610))
                Dim secondSubType As PriorDistributionBuilder.BAPSubType
                secondSubType.AddItems(ConstantHashValue(1421), ConstantHashValue(353), GetString(467689), items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(467759), GetString(467886), ConstantHashValue(1257), ConstantHashValue(1555), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetString(467965))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(ConstantHashValue(15), GetString(474145), GetString(474114), ConstantHashValue(1257), ConstantHashValue(1556), "", ConstantHashValue(137), ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffsets(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(474357))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(474341), GetString(449363), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(474478), GetString(474615), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffsets(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(474604))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetString(474586))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetString(474681), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetString(473771))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(473831), ConstantHashValue(0), ConstantHashValue(1557), ConstantHashValue(1426), panel.ComposeText(GetString(460620), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(460727), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(460787), ConstantHashValue(0), ConstantHashValue(1558), ConstantHashValue(1428), panel.ComposeText(GetString(458763), ""), ConstantHashValue(191), ConstantHashValue(0), ConstantHashValue(116))
                panel.BeginIndent()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(458867), "", ConstantHashValue(137), ConstantHashValue(1361), ConstantHashValue(12))
                panel.EndIndent()
                panel.SetOffsets(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(458935))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(458891), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginIndent()
                items(ConstantHashValue(28)) = panel.BuildSeparator()
                panel.EndIndent()
                ' LayoutDefault receives this case's text items and typed buttons.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Same change to items(ConstantHashValue(120)) as Case 8.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(530432), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetString(530712) is shared with Case 8.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(530712), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Seventh title, as in Case 8, but with GetString(521375), the text Case 5 puts in
                ' items(ConstantHashValue(274)).
                items(ConstantHashValue(299)) = panel.MakeTitle(GetString(521375), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The titles from here on are the same as in every case.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetString(459103), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(459194))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantHashValue(12), GetString(459250), GetString(459240), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' As in Case 8, LayoutGridB receives seven titles here.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffsets(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetString(459200))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetString(459358), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginIndent()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetString(459412), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndIndent()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(458953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(453211), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetString(459012), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetString(459488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(459557))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Same label as Cases 5 and 8.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(520516), GetString(459611))
                ' The three full buttons after items(ConstantHashValue(85)) are the same as in
                ' every case.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459602), GetString(459598))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459590), GetString(451726))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantHashValue(7), GetString(459698), GetString(456317))
                ' The column span is identical to that of every other case.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459683), GetString(459764), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(459730), GetString(465977), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(453211), GetString(452781), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(452975), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223))
                ' This closes the last column span in the module.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetString(465934))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466017), GetString(465949), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466072), GetString(466168), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' This is the last item written by any case.
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(466158), GetString(466120), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Last case. An offset of 10 or more, or a negative one, reaches End Select
                ' without touching any output parameter.
                Exit Sub
        End Select
    End Sub
End Module
