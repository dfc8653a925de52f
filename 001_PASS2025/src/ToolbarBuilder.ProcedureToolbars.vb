' Builds the definition of one toolbar page chosen by a numeric id. It fills the caller's title
' and number, sizes the caller's string array comp, and stores in its slots the strings returned
' by the formatting and builder calls on the shared PanelState add. Every branch follows the same
' skeleton: page visibility, a header cell, sized, typed and range buttons, a labelled separator
' group, a default layout pass, titles, a panel or grid layout pass, footers that repeat the title
' texts, and finally one or two runs of full buttons after SavePage. Positioning calls on add
' (MoveTo, SetMargins, SavePage, RestorePage, LayoutColumns) are interleaved with the builders, so
' the order of calls is part of the result. Every text comes from GetString, and every number,
' including array indices and Case labels, comes from ConstantHashValue.
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable
Imports PASS_2025.Enums

Partial Module ToolbarBuilder

#Region "Forms"

    ''' <summary>
    ''' Every parameter is passed ByRef. title, number and comp are overwritten by whichever branch
    ''' matches id, and the caller keeps the effects of the long run of calls on add even if
    ''' PanelState is a value type; id itself is only read. There is no Case Else, so an id that
    ''' matches no Case returns title, number and comp exactly as the caller passed them, and add
    ''' receives no calls. Each matching branch reallocates comp before writing any slot, so nothing
    ''' the caller stored in comp beforehand survives.
    ''' </summary>
    Public Sub BuildToolbar(ByRef id As Integer, ByRef title As String, ByRef number As Integer, ByRef comp() As String, ByRef add As PanelLayoutHelper.PanelState)
        ' These string locals have procedure scope and are reset to Nothing on every call. Only
        ' the branches that join several texts write them: the three ConstantHashValue(806)+n
        ' branches and the ConstantHashValue(3305) group. Each of those branches assigns every
        ' part it reads before reading it, so no value carries over from another branch within one
        ' call.
        Dim combined As String
        Dim partA As String
        Dim partB As String
        Dim partC As String
        Dim partD As String
        Dim partE As String
        Dim partF As String
        Dim partG As String

        ' The Case expressions are ordinary function calls evaluated at run time, not compile-time
        ' constants. VB tests the clauses from top to bottom and runs only the first one that
        ' matches. If two labels ever produced the same value, the earlier branch would take that
        ' id, so the order of the branches below matters when cases are added or their lookups are
        ' changed.
        Select Case id

            ' Three ids share this branch. They differ only where id is tested again: an extra
            ' full button in slot ConstantHashValue(4) for the second id, the last two numbers of
            ' the slot ConstantHashValue(7) range button for the third id, and the first text of
            ' the slot ConstantHashValue(85) button in the nested Select further down.
            Case ConstantHashValue(1146), ConstantHashValue(3194), ConstantHashValue(1465)
                ' The title text comes from the string table and replaces whatever the caller
                ' passed in. Most branches use this same string id; the four branches built on
                ' ConstantHashValue(806) use GetString(3451837) instead.
                title = GetString(3455536)
                ' number is set before the ReDim that reads it. The same lookup,
                ' ConstantHashValue(750), is also used below as the slot index for the
                ' BuildLabelForIndex result, so a change here also moves that slot.
                number = ConstantHashValue(750)
                ' ReDim without Preserve replaces comp with a fresh array whose upper bound is
                ' number plus ConstantHashValue(1) minus one, so its length is number plus that
                ' lookup. Every slot starts as Nothing, and slots the branch never writes are
                ' still Nothing when comp returns. For example, with number 40 and an added lookup
                ' of 3, comp has 43 slots with indices 0 through 42, and writing index 43 would
                ' throw IndexOutOfRangeException. Every index used below has to stay inside that
                ' range.
                ReDim comp(number + ConstantHashValue(1) - 1)
                ' This is the first call made on add in the branch, ahead of every builder. Its
                ' third argument is the Boolean result of comparing ConstantHashValue(1) with
                ' zero, not an integer.
                add.SetPageVisibility(ConstantHashValue(238), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' The header cell receives four numeric lookups plus the text that add.DefaultText
                ' produces from a string-table entry and an empty string. The
                ' ConstantHashValue(984) group repeats this call with only the second lookup
                ' changed.
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(15), ConstantHashValue(2372), ConstantHashValue(4949), add.DefaultText(GetString(3447337), ""), ConstantHashValue(218))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                ' CType from an integer lookup to _ButtonType does not check that the value is a
                ' defined member of the enum. An unexpected value is therefore passed on to
                ' BuildFullButtonSize as is, instead of failing here.
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3446517), GetString(3447360), ConstantHashValue(85))
                ' Only the second of the three ids gets this extra button. For the other two ids,
                ' slot ConstantHashValue(4) is still Nothing in the returned array.
                If id = ConstantHashValue(3194) Then
                    comp(ConstantHashValue(4)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447458), GetString(3455704), ConstantHashValue(85))
                End If
                ' This is the same builder as the button in slot ConstantHashValue(6), called with
                ' a different _ButtonType lookup, different texts and size lookup
                ' ConstantHashValue(149) instead of ConstantHashValue(85).
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3447454), GetString(3447424), ConstantHashValue(149))
                ' These three FormatPlain entries each take a single text and get slots of their
                ' own. Each one is a separate comp entry, not a setting on the button next to it.
                ' The same three texts appear at this point in every branch.
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                ' BuildRangeButton takes a _RangeType lookup, a first and a second text, and two
                ' numeric lookups. The first texts used here and on the next line,
                ' GetString(3450258) and GetString(3450320), come back later in this branch as
                ' MakeTitle, MakeFooter and row-button texts. Editing one of these string ids
                ' without the others would split texts that currently match.
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                ' Only the second text changes from branch to branch at this point. This group and
                ' most others pass GetString(3455769); the ConstantHashValue(984)+2 branch and the
                ' four ConstantHashValue(806) branches pass GetString(3450327). Every other
                ' argument is the same in every branch.
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3455769), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                ' The first text here, GetString(3448370), is reused as the second text of the row
                ' button in slot ConstantHashValue(54), so that row button and this range button
                ' carry the same string-table entry.
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3448370), GetString(3447560), ConstantHashValue(274), ConstantHashValue(3125))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                ' This entry uses FormatRaw instead of FormatPlain. Both take one text, so what
                ' differs from the neighbouring entries is the method called, not the shape of the
                ' arguments.
                comp(ConstantHashValue(296)) = add.FormatRaw(GetString(3447557))
                ' These two range buttons share the type, the first text GetString(3446682) and
                ' the fourth lookup. They differ only in the second text and the final lookup, and
                ' they are stored in separate slots, ConstantHashValue(2) and
                ' ConstantHashValue(15).
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3446682), GetString(3456764), ConstantHashValue(117), ConstantHashValue(4953))
                comp(ConstantHashValue(15)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3446682), GetString(3446663), ConstantHashValue(117), ConstantHashValue(4373))
                ' The first text of this range button is repeated as the second text of the row
                ' button in slot ConstantHashValue(56). Its fourth lookup, ConstantHashValue(236),
                ' differs from the ConstantHashValue(117) used by the pair above.
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3447760), GetString(3446777), ConstantHashValue(236), ConstantHashValue(4952))
                ' BuildSpacer takes only a lookup, and its result fills a comp slot like every
                ' other entry. The spacer followed by two BuildLabelSizedBasic entries and a
                ' BuildLabelPlain appears only in this group and in the ConstantHashValue(984)
                ' group.
                comp(ConstantHashValue(135)) = add.BuildSpacer(ConstantHashValue(15))
                comp(ConstantHashValue(137)) = add.BuildLabelSizedBasic(GetString(3446773))
                comp(ConstantHashValue(138)) = add.BuildLabelSizedBasic(GetString(3446743))
                comp(ConstantHashValue(328)) = add.BuildLabelPlain(GetString(3444795))
                comp(ConstantHashValue(297)) = add.FormatRaw(GetString(3454627))
                ' BuildToolButtonBasic takes only a _ToolButton value converted from a lookup. As
                ' with the other enum casts here, the conversion does not validate the value.
                comp(ConstantHashValue(117)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' The third id gets the slot ConstantHashValue(7) range button with
                ' ConstantHashValue(180) and ConstantHashValue(4365) as its last two arguments.
                ' The other two ids get ConstantHashValue(11) and ConstantHashValue(3372). The
                ' type and both texts are the same either way.
                If id = ConstantHashValue(1465) Then
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3454595), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4365))
                Else
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3454595), GetString(3456764), ConstantHashValue(11), ConstantHashValue(3372))
                End If
                ' MoveTo is called after the buttons and before the labelled separator group, so
                ' everything from here to LayoutDefault is built after the position change. Its
                ' first argument is ConstantHashValue(141) in the three-id groups and
                ' ConstantHashValue(146) or another lookup elsewhere.
                add.MoveTo(ConstantHashValue(141), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                ' BuildLabelTextBasic takes a text, a flag lookup and a width-like lookup. This
                ' exact call, with flag ConstantHashValue(1) and ConstantHashValue(207), appears
                ' in every branch.
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' The slot index here is the same lookup as number, so the slot is in range only
                ' while ConstantHashValue(1) is at least one. The argument ConstantHashValue(16)
                ' is the same lookup used as the slot index of the separator built two lines down,
                ' so the label and the separator stay paired only if both are changed together.
                comp(ConstantHashValue(750)) = add.BuildLabelForIndex(ConstantHashValue(16))
                ' In this branch BeginGroup and EndGroup enclose exactly one call, the separator.
                ' Keep the pair balanced and in this order around it.
                add.BeginGroup()
                comp(ConstantHashValue(16)) = add.BuildSeparator()
                add.EndGroup()
                ' LayoutDefault receives comp while it is only partly filled: the slots written
                ' above hold their entries, and the slots written below are still Nothing at this
                ' point. Moving a builder line across this call changes which entries the helper
                ' can see.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                ' Five builders without arguments follow the default layout pass. Their slots
                ' change from branch to branch wherever a slot is already taken. For example,
                ' BuildLabelA goes to slot ConstantHashValue(52) here, to ConstantHashValue(236)
                ' in the ConstantHashValue(984)+2 branch, and to ConstantHashValue(636) or
                ' ConstantHashValue(633) in the ConstantHashValue(806) branches.
                comp(ConstantHashValue(52)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                ' FormatDefault takes slot ConstantHashValue(518) here. In the
                ' ConstantHashValue(984) and ConstantHashValue(392) groups, number is
                ' ConstantHashValue(518) and that slot holds the index label, so FormatDefault
                ' moves to ConstantHashValue(301) there to avoid overwriting it.
                comp(ConstantHashValue(518)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                ' MakeTitle takes a text and six lookups, the last three being
                ' ConstantHashValue(0). The four titles differ only in text and slot. Below, each
                ' title text is repeated by a MakeFooter call that has ConstantHashValue(219) in
                ' place of ConstantHashValue(211), so titles and footers come in matching pairs.
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(102)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third and fourth title texts, GetString(3446131) and GetString(3443391), are
                ' shared only with the ConstantHashValue(984) group. The other branches use their
                ' own texts in these positions.
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3446131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(107)) = add.MakeTitle(GetString(3443391), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                ' BuildFullButtonHeight takes a type, two texts and three lookups. Every branch
                ' makes this identical call, stored in slot ConstantHashValue(48), right before
                ' its panel or grid layout pass.
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel runs after the titles and before the footers and the button row, so
                ' at this point comp holds the titles but the footer and row slots are still
                ' Nothing. Its first lookup differs per branch; this group and the
                ' ConstantHashValue(984) group both pass ConstantHashValue(2367).
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2367), comp, add, ConstantHashValue(85))
                ' This MoveTo(ConstantHashValue(218), ConstantHashValue(85)) comes before
                ' TextHeadingE in every branch except the ConstantHashValue(3305) group, which
                ' passes the same two lookups to SetPageVisibility at this point instead.
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                ' The heading is built before SetMargins and the footers after it, so a change of
                ' margins reaches the footers but not the heading.
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(89), ConstantHashValue(206))
                ' The footers repeat the title texts in the same order, but they use their own
                ' slots: ConstantHashValue(41), ConstantHashValue(9), ConstantHashValue(112) and
                ' ConstantHashValue(10). The title entries are therefore kept alongside the
                ' footers.
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(9)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(112)) = add.MakeFooter(GetString(3446131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(10)) = add.MakeFooter(GetString(3443391), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Every branch writes this closing FormatPlain of GetString(3449119) just before
                ' its final button rows begin.
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                ' This branch never calls RestorePage, so the SavePage here is not followed by a
                ' second column. The buttons below form a single run that starts from the margins
                ' set on the next line.
                add.SavePage()
                ' In this group the row margins are ConstantHashValue(85) and
                ' ConstantHashValue(309). The ConstantHashValue(984) group uses
                ' ConstantHashValue(339) as its first value, and the single-id
                ' ConstantHashValue(984)+n branches use ConstantHashValue(238).
                add.SetMargins(ConstantHashValue(85), ConstantHashValue(309))
                ' The outer Case admits only these three values, and they are tested here in the
                ' same order, so exactly one arm runs as long as ConstantHashValue gives the same
                ' result for the same argument. The arms differ only in the first text; all three
                ' share the second text GetString(3444626).
                Select Case id
                    Case ConstantHashValue(1146)
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448279), GetString(3444626))
                    Case ConstantHashValue(3194)
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446244), GetString(3444626))
                    Case ConstantHashValue(1465)
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446208), GetString(3444626))
                End Select
                ' All the row buttons use the _ButtonType from ConstantHashValue(7) and take two
                ' texts. Several second texts here are the same string ids as first texts used
                ' above: GetString(3448370) from the slot ConstantHashValue(8) range button, and
                ' GetString(3450320) and GetString(3450258) from the first two range buttons.
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448263), GetString(3448370))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                ' The second text GetString(3446682) is the first text of the two range buttons in
                ' slots ConstantHashValue(2) and ConstantHashValue(15). The ConstantHashValue(984)
                ' group passes GetString(3446281) in this position instead.
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446308), GetString(3446682))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446443), GetString(3447760))
                ' Slot ConstantHashValue(58) is the last entry this branch writes. After the
                ' Select ends, nothing else touches comp, number, title or add.
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446424), GetString(3446420))

            ' This label is ConstantHashValue(984) plus the literal 3, computed each time the
            ' clause is tested. It shares its base with the +2 branch and the three-id branch
            ' below, and because it comes first it is tested before either of them.
            Case ConstantHashValue(984) + 3
                title = GetString(3455536)
                ' number is ConstantHashValue(299) here and in the +2 branch. Slot
                ' ConstantHashValue(299) is written by a FormatRaw entry in the button block,
                ' which relies on the added lookup in the ReDim being at least one.
                number = ConstantHashValue(299)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' FormatCell is used here instead of FormatCellRange. It takes two fewer numeric
                ' arguments, with no middle lookup and no trailing size lookup, before and after
                ' the DefaultText result.
                comp(ConstantHashValue(1)) = add.FormatCell(ConstantHashValue(15), ConstantHashValue(4944), add.DefaultText(GetString(3443400), ""))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                ' The branch starts with a single sized button and has no id test here, because
                ' only one id reaches this branch.
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3443544), GetString(3455738), ConstantHashValue(116))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3455769), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                ' This range button uses type ConstantHashValue(88) with its own texts and the
                ' final lookup ConstantHashValue(1193). It replaces the type ConstantHashValue(41)
                ' range button of the three-id groups, and the +2 branch makes the identical call.
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(3441722), GetString(3440734), ConstantHashValue(274), ConstantHashValue(1193))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                ' FormatRaw goes to slot ConstantHashValue(298) here, while the three-id groups
                ' put theirs in ConstantHashValue(296). The FormatRaw a few entries later is the
                ' one stored at the slot equal to number.
                comp(ConstantHashValue(298)) = add.FormatRaw(GetString(3454438))
                ' This range button passes ConstantHashValue(160) as its last argument, the same
                ' lookup given to SetPageVisibility as its second argument. The
                ' ConstantHashValue(3305) group makes the same call.
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3454422), GetString(3456764), ConstantHashValue(117), ConstantHashValue(160))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3441501), GetString(3456298), ConstantHashValue(116), ConstantHashValue(4092))
                comp(ConstantHashValue(149)) = add.BuildLabelPlain(GetString(3447868))
                comp(ConstantHashValue(299)) = add.FormatRaw(GetString(3454627))
                comp(ConstantHashValue(117)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' Slot ConstantHashValue(15) holds a sized full button here, with size lookup
                ' ConstantHashValue(136), whereas the three-id groups store a range button in that
                ' slot.
                comp(ConstantHashValue(15)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447912), GetString(3447909), ConstantHashValue(136))
                ' Three range buttons of type ConstantHashValue(19) share the second text
                ' GetString(3456764). The last two also share the fourth lookup
                ' ConstantHashValue(3344); they differ in first text and final lookup and go to
                ' slots ConstantHashValue(7), ConstantHashValue(4) and ConstantHashValue(26).
                comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3447951), GetString(3456764), ConstantHashValue(180), ConstantHashValue(3712))
                comp(ConstantHashValue(4)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448025), GetString(3456764), ConstantHashValue(3344), ConstantHashValue(3713))
                comp(ConstantHashValue(26)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448109), GetString(3456764), ConstantHashValue(3344), ConstantHashValue(3714))
                ' BuildTypedButtonHeight takes a type, a first text, a flag lookup
                ' (ConstantHashValue(0) here), two numeric lookups, a second text and a size
                ' lookup. The +2 branch repeats this exact call. The ConstantHashValue(392) groups
                ' repeat it with ConstantHashValue(4957) in place of ConstantHashValue(4946).
                comp(ConstantHashValue(147)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3448079), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(4946), GetString(3448171), ConstantHashValue(115))
                ' The first texts of these three range buttons, GetString(3448167),
                ' GetString(3448133) and GetString(3448237), come back as the second texts of the
                ' row buttons in slots ConstantHashValue(218), ConstantHashValue(49) and
                ' ConstantHashValue(50).
                comp(ConstantHashValue(110)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448167), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4080))
                comp(ConstantHashValue(213)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448133), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4086))
                comp(ConstantHashValue(111)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448237), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4091))
                ' The fourth range button in this run differs in type (ConstantHashValue(109)) and
                ' in its second text GetString(3456172). Its final lookup is
                ' ConstantHashValue(259) here; the ConstantHashValue(392) groups choose between
                ' two other lookups by id.
                comp(ConstantHashValue(118)) = add.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(3448213), GetString(3456172), ConstantHashValue(180), ConstantHashValue(259))
                ' MoveTo uses ConstantHashValue(146) as its first argument here, where the
                ' three-id groups use ConstantHashValue(141). The second argument
                ' ConstantHashValue(206) is common to both.
                add.MoveTo(ConstantHashValue(146), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' The index label goes to slot ConstantHashValue(30) here, because slot
                ' ConstantHashValue(299), the one equal to number, already holds a FormatRaw entry
                ' and would be overwritten. The argument still matches the separator slot
                ' ConstantHashValue(16).
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(16))
                add.BeginGroup()
                comp(ConstantHashValue(16)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                comp(ConstantHashValue(52)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                ' Slot ConstantHashValue(297) is free in this branch, so FormatDefault is stored
                ' there. In the three-id groups that slot holds a FormatRaw entry.
                comp(ConstantHashValue(297)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                ' This branch has five titles. Their texts reappear in the footers in the same
                ' order, but the titles go to slots ConstantHashValue(65), ConstantHashValue(66),
                ' ConstantHashValue(120), ConstantHashValue(644) and ConstantHashValue(203), while
                ' the footers use ConstantHashValue(41), ConstantHashValue(107),
                ' ConstantHashValue(9), ConstantHashValue(10) and ConstantHashValue(204).
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(66)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3448297), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(644)) = add.MakeTitle(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(203)) = add.MakeTitle(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(3460) as its first lookup. Its last argument,
                ' ConstantHashValue(85), is the same in every LayoutPanel call in this procedure.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(3460), comp, add, ConstantHashValue(85))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                ' The first margin value ConstantHashValue(146) matches the MoveTo earlier in this
                ' branch; the three-id groups pass ConstantHashValue(89) here.
                add.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(107)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(9)) = add.MakeFooter(GetString(3448297), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(10)) = add.MakeFooter(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(204)) = add.MakeFooter(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                ' This is a single column: SavePage is not followed by any RestorePage, and every
                ' row button below uses the margins set on the next line.
                add.SavePage()
                add.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                ' Thirteen row buttons follow, each with its own slot lookup. Their first texts
                ' are new, but several of their second texts repeat string ids used by range
                ' buttons or titles earlier in this branch.
                comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448279), GetString(3444626))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448263), GetString(3448370))
                ' The texts GetString(3443254) and GetString(3448349) return in the
                ' ConstantHashValue(392) group's slot ConstantHashValue(57) button. The first of
                ' them also appears in the ConstantHashValue(3305) group.
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443254), GetString(3448349))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448325), GetString(3448434))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448411), GetString(3448393))
                comp(ConstantHashValue(51)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448498), GetString(3448482))
                comp(ConstantHashValue(60)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448462), GetString(3448574))
                ' The second texts of slots ConstantHashValue(218), ConstantHashValue(49) and
                ' ConstantHashValue(50) are the first texts of the range buttons in slots
                ' ConstantHashValue(110), ConstantHashValue(213) and ConstantHashValue(111), so
                ' each row button carries the text of one of those range buttons.
                comp(ConstantHashValue(218)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448538), GetString(3448167))
                comp(ConstantHashValue(49)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448522), GetString(3448133))
                comp(ConstantHashValue(50)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448632), GetString(3448237))
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448630), GetString(3448592))

            ' This branch follows the +3 branch almost call for call. The differences are the
            ' header cell, some texts and lookups in the first range buttons, the MoveTo and
            ' SetMargins lookups, a sixth title, and the slot that receives BuildLabelA.
            Case ConstantHashValue(984) + 2
                title = GetString(3455536)
                number = ConstantHashValue(299)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' FormatCellWithValue takes two lookups, the DefaultText result and a trailing
                ' lookup ConstantHashValue(85), in place of the FormatCell used by the +3 branch.
                comp(ConstantHashValue(1)) = add.FormatCellWithValue(ConstantHashValue(6), ConstantHashValue(4170), add.DefaultText(GetString(3448578), ""), ConstantHashValue(85))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                ' The size lookup of this button is ConstantHashValue(271); the +3 branch passes
                ' ConstantHashValue(116) and different texts here.
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3448752), GetString(3450024), ConstantHashValue(271))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3450327), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(3441722), GetString(3440734), ConstantHashValue(274), ConstantHashValue(1193))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                comp(ConstantHashValue(298)) = add.FormatRaw(GetString(3446796))
                ' The fourth argument ConstantHashValue(299) is the same lookup that set number.
                ' Here it is only passed to the builder and is not used as a slot index.
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3446909), GetString(3456298), ConstantHashValue(299), ConstantHashValue(4947))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3446864), GetString(3456764), ConstantHashValue(180), ConstantHashValue(2525))
                comp(ConstantHashValue(149)) = add.BuildLabelPlain(GetString(3447868))
                comp(ConstantHashValue(299)) = add.FormatRaw(GetString(3454627))
                comp(ConstantHashValue(117)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                comp(ConstantHashValue(15)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447912), GetString(3447909), ConstantHashValue(136))
                comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3447951), GetString(3456764), ConstantHashValue(180), ConstantHashValue(3712))
                comp(ConstantHashValue(4)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448025), GetString(3456764), ConstantHashValue(3344), ConstantHashValue(3713))
                comp(ConstantHashValue(26)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448109), GetString(3456764), ConstantHashValue(3344), ConstantHashValue(3714))
                comp(ConstantHashValue(147)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3448079), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(4946), GetString(3448171), ConstantHashValue(115))
                comp(ConstantHashValue(110)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448167), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4080))
                comp(ConstantHashValue(213)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448133), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4086))
                comp(ConstantHashValue(111)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448237), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4091))
                comp(ConstantHashValue(118)) = add.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(3448213), GetString(3456172), ConstantHashValue(180), ConstantHashValue(259))
                ' MoveTo starts from ConstantHashValue(203) in this branch, compared with
                ' ConstantHashValue(146) in the +3 branch.
                add.MoveTo(ConstantHashValue(203), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' As in the +3 branch, the index label cannot use the slot equal to number,
                ' because slot ConstantHashValue(299) holds the FormatRaw entry, so it goes to
                ' ConstantHashValue(30).
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(16))
                add.BeginGroup()
                comp(ConstantHashValue(16)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                ' BuildLabelA goes to slot ConstantHashValue(236) in this branch because slot
                ' ConstantHashValue(52) is written later by the last row button. If both used
                ' ConstantHashValue(52), the button would overwrite the label.
                comp(ConstantHashValue(236)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(297)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(66)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third title text, GetString(3447091), appears only in this branch, and the
                ' third footer repeats it.
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3447091), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(644)) = add.MakeTitle(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(203)) = add.MakeTitle(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The sixth title, in slot ConstantHashValue(109), has no matching MakeFooter;
                ' only the first five title texts are repeated in the footer block.
                comp(ConstantHashValue(109)) = add.MakeTitle(GetString(3447073), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(4948) as its first lookup. At this point the
                ' sixth title is already in comp.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4948), comp, add, ConstantHashValue(85))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                ' Both margin arguments are ConstantHashValue(206) here, unlike the +3 branch,
                ' which passes ConstantHashValue(146) first.
                add.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(107)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(9)) = add.MakeFooter(GetString(3447091), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(10)) = add.MakeFooter(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(204)) = add.MakeFooter(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                add.SavePage()
                add.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448279), GetString(3444626))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448263), GetString(3448370))
                ' The texts of the slot ConstantHashValue(57) and ConstantHashValue(56) buttons
                ' are used only in this branch. Every other row button here repeats a call from
                ' the +3 branch.
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3447158), GetString(3447139))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3447112), GetString(3447218))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448411), GetString(3448393))
                comp(ConstantHashValue(51)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448498), GetString(3448482))
                comp(ConstantHashValue(60)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448462), GetString(3448574))
                comp(ConstantHashValue(218)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448538), GetString(3448167))
                comp(ConstantHashValue(49)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448522), GetString(3448133))
                comp(ConstantHashValue(50)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448632), GetString(3448237))
                ' This is the write that takes slot ConstantHashValue(52), which is why
                ' BuildLabelA was stored in ConstantHashValue(236) earlier in this branch.
                comp(ConstantHashValue(52)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448630), GetString(3448592))

            ' This group has the same layout as the ConstantHashValue(1146) group. The extra full
            ' button belongs to the second id (ConstantHashValue(3270)) and the alternate slot
            ' ConstantHashValue(7) range button to the third (ConstantHashValue(4535)). number is
            ' ConstantHashValue(518) here instead of ConstantHashValue(750).
            Case ConstantHashValue(984), ConstantHashValue(3270), ConstantHashValue(4535)
                title = GetString(3455536)
                number = ConstantHashValue(518)
                ReDim comp(number + ConstantHashValue(1) - 1)
                ' The first visibility lookup is ConstantHashValue(191) here; the
                ' ConstantHashValue(1146) group passes ConstantHashValue(238).
                add.SetPageVisibility(ConstantHashValue(191), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' This header cell call matches the ConstantHashValue(1146) group's except that
                ' its second lookup is ConstantHashValue(2373) instead of ConstantHashValue(2372).
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(15), ConstantHashValue(2373), ConstantHashValue(4949), add.DefaultText(GetString(3447337), ""), ConstantHashValue(218))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                ' The first text here is GetString(3447406); the second text and the size lookup
                ' are the same as in the ConstantHashValue(1146) group.
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447406), GetString(3447360), ConstantHashValue(85))
                ' Only ConstantHashValue(3270) adds the extra button in slot ConstantHashValue(4);
                ' the other two ids leave that slot as Nothing.
                If id = ConstantHashValue(3270) Then
                    comp(ConstantHashValue(4)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447458), GetString(3455704), ConstantHashValue(85))
                End If
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3447454), GetString(3447424), ConstantHashValue(149))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3455769), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3448370), GetString(3447560), ConstantHashValue(274), ConstantHashValue(3125))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                comp(ConstantHashValue(296)) = add.FormatRaw(GetString(3447557))
                ' These two range buttons share the first text GetString(3447732), the type and
                ' the fourth lookup. The third one uses ConstantHashValue(116) and
                ' GetString(3456298), where the ConstantHashValue(1146) group uses
                ' ConstantHashValue(236) and GetString(3446777).
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3447732), GetString(3447696), ConstantHashValue(117), ConstantHashValue(4950))
                comp(ConstantHashValue(15)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3447732), GetString(3456764), ConstantHashValue(117), ConstantHashValue(4951))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3447760), GetString(3456298), ConstantHashValue(116), ConstantHashValue(4952))
                comp(ConstantHashValue(135)) = add.BuildSpacer(ConstantHashValue(15))
                ' The two sized labels and the plain label have their own texts here. Otherwise
                ' the spacer-and-labels block matches the ConstantHashValue(1146) group.
                comp(ConstantHashValue(137)) = add.BuildLabelSizedBasic(GetString(3445884))
                comp(ConstantHashValue(138)) = add.BuildLabelSizedBasic(GetString(3445839))
                comp(ConstantHashValue(328)) = add.BuildLabelPlain(GetString(3445909))
                comp(ConstantHashValue(297)) = add.FormatRaw(GetString(3454627))
                comp(ConstantHashValue(117)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' The third id selects the same pair of final lookups that the third id of the
                ' ConstantHashValue(1146) group selects, ConstantHashValue(180) and
                ' ConstantHashValue(4365).
                If id = ConstantHashValue(4535) Then
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3454595), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4365))
                Else
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3454595), GetString(3456764), ConstantHashValue(11), ConstantHashValue(3372))
                End If
                add.MoveTo(ConstantHashValue(141), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' The index label is stored in the slot equal to number, ConstantHashValue(518),
                ' which is in range only while ConstantHashValue(1) is at least one.
                comp(ConstantHashValue(518)) = add.BuildLabelForIndex(ConstantHashValue(16))
                add.BeginGroup()
                comp(ConstantHashValue(16)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                comp(ConstantHashValue(52)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                ' FormatDefault moves to ConstantHashValue(301) because ConstantHashValue(518) now
                ' holds the index label.
                comp(ConstantHashValue(301)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(102)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3446131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(107)) = add.MakeTitle(GetString(3443391), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The panel layout lookup ConstantHashValue(2367) is the same as in the
                ' ConstantHashValue(1146) group, so both groups pass the same first value to
                ' LayoutPanel.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2367), comp, add, ConstantHashValue(85))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(89), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(9)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(112)) = add.MakeFooter(GetString(3446131), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(10)) = add.MakeFooter(GetString(3443391), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                add.SavePage()
                ' The row margins start from ConstantHashValue(339) here, compared with
                ' ConstantHashValue(85) in the ConstantHashValue(1146) group.
                add.SetMargins(ConstantHashValue(339), ConstantHashValue(309))
                ' As in the matching block of the ConstantHashValue(1146) group, exactly one arm
                ' runs, because the outer Case admits only these three values. Only the first text
                ' of slot ConstantHashValue(85) depends on id.
                Select Case id
                    Case ConstantHashValue(984)
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448279), GetString(3444626))
                    Case ConstantHashValue(3270)
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446244), GetString(3444626))
                    Case ConstantHashValue(4535)
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446208), GetString(3444626))
                End Select
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448263), GetString(3448370))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                ' The second text here is GetString(3446281), where the ConstantHashValue(1146)
                ' group repeats the range button text GetString(3446682).
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446308), GetString(3446281))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446443), GetString(3447760))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3446424), GetString(3446420))

            ' This single-id branch has its own title and a denser layout. It has a header cell, a
            ' run of typed and sized buttons, range buttons of several types, three text labels, a
            ' LayoutPanelA pass driven by StyleMetrics, an indexed-button block, footers, and two
            ' columns of row buttons separated by RestorePage and LayoutColumns.
            Case ConstantHashValue(806)
                ' metrics is local to this Case block. Only LabelWidth and ControlWidth are
                ' assigned before it is passed to LayoutPanelA, so any other members it has keep
                ' their default values.
                Dim metrics As PanelLayoutHelper.StyleMetrics
                title = GetString(3451837)
                ' number is ConstantHashValue(272) in all four ConstantHashValue(806) branches.
                ' Slot ConstantHashValue(272) therefore receives FormatDefault later on, and the
                ' FormatPlain entry that other branches store in ConstantHashValue(272) is moved
                ' to ConstantHashValue(1105) here.
                number = ConstantHashValue(272)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' The header cell uses first lookup ConstantHashValue(1) and trailing lookup
                ' ConstantHashValue(265), compared with ConstantHashValue(15) and
                ' ConstantHashValue(218) in the three-id groups.
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4912), ConstantHashValue(4913), add.DefaultText(GetString(3451886), ""), ConstantHashValue(265))
                ' The slot index ConstantHashValue(1850) is an argument to the lookup, not a
                ' position. What matters is the value returned, which has to stay below number
                ' plus ConstantHashValue(1), just like every other index.
                comp(ConstantHashValue(1850)) = add.FormatPlain(GetString(3449866))
                ' This typed button passes flag ConstantHashValue(1), a real second text and size
                ' ConstantHashValue(659). Slot ConstantHashValue(6) below uses the same builder
                ' with an empty second text and size ConstantHashValue(338).
                comp(ConstantHashValue(107)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3449980), ConstantHashValue(1), ConstantHashValue(2508), ConstantHashValue(4914), GetString(3449958), ConstantHashValue(659))
                ' BuildButtonWithHeight takes a type, two texts and three lookups. The call is
                ' identical in all four ConstantHashValue(806) branches.
                comp(ConstantHashValue(116)) = add.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(3449949), GetString(3450045), ConstantHashValue(1863), ConstantHashValue(4915), ConstantHashValue(338))
                comp(ConstantHashValue(148)) = add.FormatPlain(GetString(3450035))
                comp(ConstantHashValue(6)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450024), ConstantHashValue(1), ConstantHashValue(1869), ConstantHashValue(4916), "", ConstantHashValue(338))
                ' With flag ConstantHashValue(0) and second text GetString(3450079), this call is
                ' repeated unchanged by the +1 and +3 branches. The +2 branch passes an empty
                ' second text instead.
                comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450084), ConstantHashValue(0), ConstantHashValue(4917), ConstantHashValue(4918), GetString(3450079), ConstantHashValue(659))
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3450170), GetString(3450156), ConstantHashValue(338))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(1105)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3450327), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(1370)) = add.FormatPlain(GetString(3450316))
                ' This range button of type ConstantHashValue(41) uses texts and a final lookup
                ' (ConstantHashValue(2584)) of its own, which the three sibling branches repeat
                ' unchanged.
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3450424), GetString(3450409), ConstantHashValue(274), ConstantHashValue(2584))
                comp(ConstantHashValue(416)) = add.FormatPlain(GetString(3450384))
                ' The slot ConstantHashValue(9) typed button takes a direct string-table text
                ' here. The sibling branches pass the joined text built from parts in this
                ' position.
                comp(ConstantHashValue(9)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450380), ConstantHashValue(0), ConstantHashValue(2512), ConstantHashValue(4919), GetString(3450442), ConstantHashValue(338))
                ' These range buttons use types ConstantHashValue(92), ConstantHashValue(356) and
                ' ConstantHashValue(252). The last two share their type and the fourth lookup
                ' ConstantHashValue(253), and differ in texts and final lookup.
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3450592), GetString(3450582), ConstantHashValue(625), ConstantHashValue(4204))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3450571), GetString(3450638), ConstantHashValue(803), ConstantHashValue(2179))
                comp(ConstantHashValue(218)) = add.BuildRangeButton(CType(ConstantHashValue(356), _RangeType), GetString(3450749), GetString(3450717), ConstantHashValue(1126), ConstantHashValue(4920))
                comp(ConstantHashValue(49)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3450700), GetString(3450807), ConstantHashValue(253), ConstantHashValue(4921))
                comp(ConstantHashValue(50)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3450787), GetString(3450755), ConstantHashValue(253), ConstantHashValue(4922))
                ' The first texts of these four typed buttons repeat those of the range buttons in
                ' slots ConstantHashValue(12), ConstantHashValue(218), ConstantHashValue(49) and
                ' ConstantHashValue(50). All four pass flag ConstantHashValue(1), an empty second
                ' text and size ConstantHashValue(338), and the last two share
                ' ConstantHashValue(4926).
                comp(ConstantHashValue(112)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450571), ConstantHashValue(1), ConstantHashValue(4923), ConstantHashValue(4924), "", ConstantHashValue(338))
                comp(ConstantHashValue(10)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450749), ConstantHashValue(1), ConstantHashValue(4925), ConstantHashValue(3655), "", ConstantHashValue(338))
                comp(ConstantHashValue(113)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450700), ConstantHashValue(1), ConstantHashValue(4926), ConstantHashValue(3131), "", ConstantHashValue(338))
                comp(ConstantHashValue(19)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450787), ConstantHashValue(1), ConstantHashValue(4926), ConstantHashValue(4927), "", ConstantHashValue(338))
                ' In all four ConstantHashValue(806) branches the MoveTo before the label group
                ' starts from ConstantHashValue(98).
                add.MoveTo(ConstantHashValue(98), ConstantHashValue(206))
                comp(ConstantHashValue(177)) = add.FormatPlain(GetString(3450879))
                ' Of the three BuildLabelTextBasic entries, only the first passes flag
                ' ConstantHashValue(1); the other two pass ConstantHashValue(0). All three use
                ' ConstantHashValue(207).
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                comp(ConstantHashValue(18)) = add.BuildLabelTextBasic(GetString(3448892), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(262)) = add.BuildLabelTextBasic(GetString(3448869), ConstantHashValue(0), ConstantHashValue(207))
                ' The argument ConstantHashValue(109) matches the slot that the separator below is
                ' written to, the same pairing used elsewhere with ConstantHashValue(16) and
                ' ConstantHashValue(28).
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(109))
                add.BeginGroup()
                comp(ConstantHashValue(109)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                ' BuildLabelA goes to ConstantHashValue(636) and TextHeadingC to
                ' ConstantHashValue(364) here, not to ConstantHashValue(52) and
                ' ConstantHashValue(136) as in the other groups.
                comp(ConstantHashValue(636)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(272)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(364)) = add.TextHeadingC()
                ' SetLeftMargin is called before the titles only in the ConstantHashValue(806)
                ' branches; the other branches make no margin call at this point.
                add.SetLeftMargin(ConstantHashValue(137))
                ' These four titles go to slots ConstantHashValue(65), ConstantHashValue(147),
                ' ConstantHashValue(110) and ConstantHashValue(120). Their texts are repeated in
                ' order by the footers in ConstantHashValue(41), ConstantHashValue(213),
                ' ConstantHashValue(111) and ConstantHashValue(118).
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(147)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(110)) = add.MakeTitle(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(360)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Both metrics fields have to be set before LayoutPanelA, which receives metrics
                ' by whatever passing mode its declaration specifies. The same two lookups are
                ' used in all four ConstantHashValue(806) branches.
                metrics.LabelWidth = ConstantHashValue(258)
                metrics.ControlWidth = ConstantHashValue(170)
                ' In addition to comp and add, LayoutPanelA receives metrics. Its last lookup is
                ' ConstantHashValue(116) here and ConstantHashValue(659) in the three sibling
                ' branches.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(4928), metrics, comp, add, ConstantHashValue(116))
                ' MoveTo(ConstantHashValue(218), ConstantHashValue(728)) opens an extra block that
                ' only the ConstantHashValue(806) branches contain, placed between the panel pass
                ' and the common footer position.
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(728))
                comp(ConstantHashValue(26)) = add.FormatPlain(GetString(3449080))
                comp(ConstantHashValue(4)) = add.BuildLabelTextBasic(GetString(3449066), ConstantHashValue(0), ConstantHashValue(3374))
                ' BuildIndexedButtonBasic takes no arguments, so what it returns depends only on
                ' add.
                comp(ConstantHashValue(97)) = add.BuildIndexedButtonBasic()
                ' Here the group encloses a BuildLabelTextOffset call instead of a separator. Its
                ' last two lookups, ConstantHashValue(1273) and ConstantHashValue(261), are shared
                ' by all four ConstantHashValue(806) branches.
                add.BeginGroup()
                comp(ConstantHashValue(95)) = add.BuildLabelTextOffset(GetString(3449125), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                add.EndGroup()
                ' This returns to the same MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                ' that the other branches use before TextHeadingE.
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                ' The first margin value ConstantHashValue(137) matches the SetLeftMargin used
                ' before the titles.
                add.SetMargins(ConstantHashValue(137), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(213)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(111)) = add.MakeFooter(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(118)) = add.MakeFooter(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                ' SavePage starts the first column of eight buttons, and its pair RestorePage
                ' follows them, so these eight are built between the two calls.
                add.SavePage()
                ' The first column's margins are ConstantHashValue(149) and
                ' ConstantHashValue(309), the same in all four ConstantHashValue(806) branches.
                add.SetMargins(ConstantHashValue(149), ConstantHashValue(309))
                ' The first two row buttons repeat the texts of the first two range buttons as
                ' their second texts, as in the other groups.
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449256), GetString(3449251))
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449316), GetString(3449296))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449300), GetString(3449286))
                comp(ConstantHashValue(52)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449354), GetString(3449465))
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449456), GetString(3449455))
                comp(ConstantHashValue(271)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449446), GetString(3449426))
                ' RestorePage is paired with the SavePage above.
                ' LayoutColumns(ConstantHashValue(264), ConstantHashValue(137),
                ' ConstantHashValue(309)) then sets up the second column, whose five buttons are
                ' built after the first column is complete.
                add.RestorePage()
                add.LayoutColumns(ConstantHashValue(264), ConstantHashValue(137), ConstantHashValue(309))
                ' All four ConstantHashValue(806) branches build these five second-column buttons
                ' with identical calls in slots ConstantHashValue(85), ConstantHashValue(117),
                ' ConstantHashValue(236), ConstantHashValue(233) and ConstantHashValue(238).
                comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449422), GetString(3449523))
                comp(ConstantHashValue(117)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449500), GetString(3449475))
                comp(ConstantHashValue(236)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449585), GetString(3449565))
                comp(ConstantHashValue(233)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449629), GetString(3449726))
                comp(ConstantHashValue(238)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449703), GetString(3449666))

            ' This branch has the same frame as the ConstantHashValue(806) branch. It adds a
            ' joined text for the slot ConstantHashValue(9) typed button, replaces the four typed
            ' buttons with more range buttons, and puts four more buttons in the first column.
            Case ConstantHashValue(806) + 1
                Dim metrics As PanelLayoutHelper.StyleMetrics
                title = GetString(3451837)
                number = ConstantHashValue(272)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' combined first holds a plain string-table text for the header cell. It is
                ' overwritten by the Concat result further down, so the header call has to stay
                ' ahead of that reassignment.
                combined = GetString(3456046)
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4912), ConstantHashValue(4913), add.DefaultText(combined, ""), ConstantHashValue(265))
                comp(ConstantHashValue(1850)) = add.FormatPlain(GetString(3449866))
                comp(ConstantHashValue(107)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3449980), ConstantHashValue(1), ConstantHashValue(2508), ConstantHashValue(4914), GetString(3449958), ConstantHashValue(659))
                comp(ConstantHashValue(116)) = add.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(3449949), GetString(3450045), ConstantHashValue(1863), ConstantHashValue(4915), ConstantHashValue(338))
                comp(ConstantHashValue(148)) = add.FormatPlain(GetString(3450035))
                ' Slot ConstantHashValue(6) holds a typed button with flag ConstantHashValue(0),
                ' lookups ConstantHashValue(4929) and ConstantHashValue(1300), an empty second
                ' text and size ConstantHashValue(85). The +3 branch repeats this call.
                comp(ConstantHashValue(6)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3456504), ConstantHashValue(0), ConstantHashValue(4929), ConstantHashValue(1300), "", ConstantHashValue(85))
                comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450084), ConstantHashValue(0), ConstantHashValue(4917), ConstantHashValue(4918), GetString(3450079), ConstantHashValue(659))
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3450170), GetString(3450156), ConstantHashValue(338))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(1105)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3450327), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(1370)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3450424), GetString(3450409), ConstantHashValue(274), ConstantHashValue(2584))
                comp(ConstantHashValue(416)) = add.FormatPlain(GetString(3450384))
                ' The five texts are fetched into locals first, so a single GetString result can
                ' be placed at several indices of parts without being fetched again.
                partB = GetString(3449825)
                partC = GetString(3449821)
                partD = GetString(3456060)
                partE = GetString(3456053)
                partF = GetString(3456346)
                ' parts has length ConstantHashValue(68), because its upper bound is that lookup
                ' minus one. Every index written below must be smaller than that length, and slots
                ' that are not written stay Nothing.
                Dim parts(ConstantHashValue(68) - 1) As String
                ' The assignment order is not the join order. String.Concat joins the elements by
                ' ascending index and uses an empty string for each Nothing element, so the result
                ' lists the parts by the values their index lookups return, and unwritten slots
                ' contribute nothing. If two index lookups returned the same value, the later
                ' assignment would replace the earlier one.
                parts(ConstantHashValue(0)) = partC
                parts(ConstantHashValue(1)) = partD
                parts(ConstantHashValue(2)) = partE
                parts(ConstantHashValue(12)) = partF
                ' GetString(3456349) is fetched afresh each time it is placed, at four different
                ' indices in all. partC, partD, partE and partB are each placed three times and
                ' partF once.
                parts(ConstantHashValue(7)) = GetString(3456349)
                parts(ConstantHashValue(15)) = partB
                parts(ConstantHashValue(8)) = partD
                parts(ConstantHashValue(6)) = partE
                parts(ConstantHashValue(24)) = GetString(3456349)
                parts(ConstantHashValue(25)) = partB
                parts(ConstantHashValue(4)) = partC
                parts(ConstantHashValue(3)) = partE
                parts(ConstantHashValue(31)) = GetString(3456349)
                parts(ConstantHashValue(48)) = partB
                parts(ConstantHashValue(18)) = partC
                parts(ConstantHashValue(67)) = partD
                parts(ConstantHashValue(26)) = GetString(3456349)
                ' As a worked case, a five-element parts holding "x" at index 3, "y" at index 1
                ' and Nothing elsewhere would join to "yx". Here the join covers all
                ' ConstantHashValue(68) slots.
                combined = String.Concat(parts)
                ' The joined text goes through add.DefaultText with an empty fallback before it
                ' reaches the builder. The fifth argument is ConstantHashValue(4930) here and
                ' ConstantHashValue(4919) in the plain ConstantHashValue(806) branch.
                comp(ConstantHashValue(9)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450380), ConstantHashValue(1), ConstantHashValue(2512), ConstantHashValue(4930), add.DefaultText(combined, ""), ConstantHashValue(338))
                ' Nine range buttons follow, using types ConstantHashValue(92),
                ' ConstantHashValue(198), ConstantHashValue(96), ConstantHashValue(252) and
                ' ConstantHashValue(203). The ConstantHashValue(252) pair and the
                ' ConstantHashValue(203) pair each share a type and a fourth lookup and differ in
                ' texts and final lookup.
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456420), GetString(3450582), ConstantHashValue(625), ConstantHashValue(3443))
                comp(ConstantHashValue(191)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456111), GetString(3456064), ConstantHashValue(808), ConstantHashValue(1290))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456068), GetString(3456172), ConstantHashValue(803), ConstantHashValue(3145))
                ' This range button takes slot ConstantHashValue(636), so BuildLabelA in this
                ' branch is stored in ConstantHashValue(633). Storing it in
                ' ConstantHashValue(636), as the plain ConstantHashValue(806) branch does, would
                ' overwrite this button.
                comp(ConstantHashValue(636)) = add.BuildRangeButton(CType(ConstantHashValue(198), _RangeType), GetString(3456160), GetString(3456214), ConstantHashValue(807), ConstantHashValue(1309))
                comp(ConstantHashValue(218)) = add.BuildRangeButton(CType(ConstantHashValue(96), _RangeType), GetString(3456194), GetString(3456298), ConstantHashValue(2044), ConstantHashValue(290))
                comp(ConstantHashValue(61)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3456567), GetString(3456518), ConstantHashValue(808), ConstantHashValue(293))
                comp(ConstantHashValue(49)) = add.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(3456639), GetString(3456764), ConstantHashValue(2422), ConstantHashValue(278))
                comp(ConstantHashValue(62)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3456766), GetString(3456518), ConstantHashValue(808), ConstantHashValue(273))
                comp(ConstantHashValue(50)) = add.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(3456735), GetString(3456764), ConstantHashValue(2422), ConstantHashValue(282))
                add.MoveTo(ConstantHashValue(98), ConstantHashValue(206))
                comp(ConstantHashValue(177)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                comp(ConstantHashValue(18)) = add.BuildLabelTextBasic(GetString(3448892), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(262)) = add.BuildLabelTextBasic(GetString(3448869), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(109))
                add.BeginGroup()
                comp(ConstantHashValue(109)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                ' ConstantHashValue(633) is used here because ConstantHashValue(636) already holds
                ' a range button in this branch.
                comp(ConstantHashValue(633)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(272)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(364)) = add.TextHeadingC()
                add.SetLeftMargin(ConstantHashValue(137))
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(147)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(110)) = add.MakeTitle(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(360)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                metrics.LabelWidth = ConstantHashValue(258)
                metrics.ControlWidth = ConstantHashValue(170)
                ' LayoutPanelA gets ConstantHashValue(4931) as its first lookup and
                ' ConstantHashValue(659) as its last, with the same metrics widths as the plain
                ' branch.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(4931), metrics, comp, add, ConstantHashValue(659))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(728))
                comp(ConstantHashValue(26)) = add.FormatPlain(GetString(3449080))
                comp(ConstantHashValue(4)) = add.BuildLabelTextBasic(GetString(3449066), ConstantHashValue(0), ConstantHashValue(3374))
                comp(ConstantHashValue(97)) = add.BuildIndexedButtonBasic()
                add.BeginGroup()
                comp(ConstantHashValue(95)) = add.BuildLabelTextOffset(GetString(3449125), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                add.EndGroup()
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(137), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(213)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(111)) = add.MakeFooter(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(118)) = add.MakeFooter(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                add.SavePage()
                add.SetMargins(ConstantHashValue(149), ConstantHashValue(309))
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449256), GetString(3449251))
                ' The slot ConstantHashValue(57) and ConstantHashValue(56) buttons keep their
                ' second texts but have new first texts. The buttons in ConstantHashValue(728),
                ' ConstantHashValue(730), ConstantHashValue(732) and ConstantHashValue(1790) are
                ' extra, and each of those indices must also fall within comp's bound.
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456480), GetString(3449296))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456476), GetString(3449286))
                comp(ConstantHashValue(728)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456456), GetString(3456453))
                comp(ConstantHashValue(52)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456294), GetString(3456275))
                comp(ConstantHashValue(730)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456279), GetString(3456260))
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456376), GetString(3456373))
                comp(ConstantHashValue(732)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456361), GetString(3456358))
                comp(ConstantHashValue(271)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456828), GetString(3456809))
                comp(ConstantHashValue(1790)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456813), GetString(3456793))
                ' As in the plain branch, RestorePage pairs with the SavePage above, and the same
                ' LayoutColumns call introduces the second column of five buttons.
                add.RestorePage()
                add.LayoutColumns(ConstantHashValue(264), ConstantHashValue(137), ConstantHashValue(309))
                comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449422), GetString(3449523))
                comp(ConstantHashValue(117)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449500), GetString(3449475))
                comp(ConstantHashValue(236)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449585), GetString(3449565))
                comp(ConstantHashValue(233)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449629), GetString(3449726))
                comp(ConstantHashValue(238)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449703), GetString(3449666))

            ' This branch shares the frame of the +1 branch but has its own visibility and
            ' header-cell lookups and a different partB. It has no sized button in slot
            ' ConstantHashValue(11), and it builds ten range buttons, one of them in slot
            ' ConstantHashValue(6).
            Case ConstantHashValue(806) + 2
                Dim metrics As PanelLayoutHelper.StyleMetrics
                title = GetString(3451837)
                number = ConstantHashValue(272)
                ReDim comp(number + ConstantHashValue(1) - 1)
                ' The first visibility lookup is ConstantHashValue(364) here, while its three
                ' siblings pass ConstantHashValue(158).
                add.SetPageVisibility(ConstantHashValue(364), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                combined = GetString(3456046)
                ' The header cell uses ConstantHashValue(4932) and ConstantHashValue(4933) with
                ' trailing lookup ConstantHashValue(85), where its siblings pass
                ' ConstantHashValue(4912), ConstantHashValue(4913) and ConstantHashValue(265).
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4932), ConstantHashValue(4933), add.DefaultText(combined, ""), ConstantHashValue(85))
                comp(ConstantHashValue(1850)) = add.FormatPlain(GetString(3449866))
                comp(ConstantHashValue(107)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3449980), ConstantHashValue(1), ConstantHashValue(2508), ConstantHashValue(4914), GetString(3449958), ConstantHashValue(659))
                comp(ConstantHashValue(116)) = add.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(3449949), GetString(3450045), ConstantHashValue(1863), ConstantHashValue(4915), ConstantHashValue(338))
                comp(ConstantHashValue(148)) = add.FormatPlain(GetString(3450035))
                ' This branch has no typed button in slot ConstantHashValue(6); that slot is
                ' filled by a range button further down. The slot ConstantHashValue(15) typed
                ' button here passes an empty second text.
                comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450084), ConstantHashValue(0), ConstantHashValue(4917), ConstantHashValue(4918), "", ConstantHashValue(659))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(1105)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3450327), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(1370)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3450424), GetString(3450409), ConstantHashValue(274), ConstantHashValue(2584))
                comp(ConstantHashValue(416)) = add.FormatPlain(GetString(3450384))
                ' partB comes from GetString(3456791) instead of GetString(3449825). Since partB
                ' is placed at three indices, three pieces of the joined text differ from the
                ' sibling branches, while the index layout stays the same.
                partB = GetString(3456791)
                partC = GetString(3449821)
                partD = GetString(3456060)
                partE = GetString(3456053)
                partF = GetString(3456346)
                Dim parts(ConstantHashValue(68) - 1) As String
                parts(ConstantHashValue(0)) = partC
                parts(ConstantHashValue(1)) = partD
                parts(ConstantHashValue(2)) = partE
                parts(ConstantHashValue(12)) = partF
                parts(ConstantHashValue(7)) = GetString(3456349)
                parts(ConstantHashValue(15)) = partB
                parts(ConstantHashValue(8)) = partD
                parts(ConstantHashValue(6)) = partE
                parts(ConstantHashValue(24)) = GetString(3456349)
                parts(ConstantHashValue(25)) = partB
                parts(ConstantHashValue(4)) = partC
                parts(ConstantHashValue(3)) = partE
                parts(ConstantHashValue(31)) = GetString(3456349)
                parts(ConstantHashValue(48)) = partB
                parts(ConstantHashValue(18)) = partC
                parts(ConstantHashValue(67)) = partD
                parts(ConstantHashValue(26)) = GetString(3456349)
                ' The join follows the same rule as in the +1 branch: ascending index order, with
                ' Nothing slots treated as empty.
                combined = String.Concat(parts)
                ' The fifth argument is ConstantHashValue(4934) here; the rest of the call matches
                ' its siblings.
                comp(ConstantHashValue(9)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450380), ConstantHashValue(1), ConstantHashValue(2512), ConstantHashValue(4934), add.DefaultText(combined, ""), ConstantHashValue(338))
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456420), GetString(3450582), ConstantHashValue(625), ConstantHashValue(4744))
                ' These two range buttons share the type, the fourth lookup and the final lookup
                ' ConstantHashValue(3930), and differ only in texts. The second one is the entry
                ' that fills slot ConstantHashValue(6) in this branch.
                comp(ConstantHashValue(191)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456890), GetString(3456862), ConstantHashValue(808), ConstantHashValue(3930))
                comp(ConstantHashValue(6)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456851), GetString(3456951), ConstantHashValue(808), ConstantHashValue(3930))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456068), GetString(3450582), ConstantHashValue(803), ConstantHashValue(4728))
                ' As in the +1 branch, this range button takes slot ConstantHashValue(636), so
                ' BuildLabelA is stored in ConstantHashValue(633) below.
                comp(ConstantHashValue(636)) = add.BuildRangeButton(CType(ConstantHashValue(198), _RangeType), GetString(3456940), GetString(3450327), ConstantHashValue(807), ConstantHashValue(4509))
                comp(ConstantHashValue(218)) = add.BuildRangeButton(CType(ConstantHashValue(96), _RangeType), GetString(3456194), GetString(3456298), ConstantHashValue(1126), ConstantHashValue(4741))
                comp(ConstantHashValue(61)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3456905), GetString(3456999), ConstantHashValue(808), ConstantHashValue(4510))
                comp(ConstantHashValue(49)) = add.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(3456639), GetString(3456764), ConstantHashValue(253), ConstantHashValue(4743))
                comp(ConstantHashValue(62)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3456987), GetString(3455032), ConstantHashValue(808), ConstantHashValue(4511))
                comp(ConstantHashValue(50)) = add.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(3456735), GetString(3456764), ConstantHashValue(253), ConstantHashValue(4745))
                add.MoveTo(ConstantHashValue(98), ConstantHashValue(206))
                comp(ConstantHashValue(177)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                comp(ConstantHashValue(18)) = add.BuildLabelTextBasic(GetString(3448892), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(262)) = add.BuildLabelTextBasic(GetString(3448869), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(109))
                add.BeginGroup()
                comp(ConstantHashValue(109)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                comp(ConstantHashValue(633)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(272)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(364)) = add.TextHeadingC()
                add.SetLeftMargin(ConstantHashValue(137))
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(147)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(110)) = add.MakeTitle(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(360)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                metrics.LabelWidth = ConstantHashValue(258)
                metrics.ControlWidth = ConstantHashValue(170)
                ' LayoutPanelA gets ConstantHashValue(4935) as its first lookup in this branch.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(4935), metrics, comp, add, ConstantHashValue(659))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(728))
                comp(ConstantHashValue(26)) = add.FormatPlain(GetString(3449080))
                comp(ConstantHashValue(4)) = add.BuildLabelTextBasic(GetString(3449066), ConstantHashValue(0), ConstantHashValue(3374))
                comp(ConstantHashValue(97)) = add.BuildIndexedButtonBasic()
                add.BeginGroup()
                comp(ConstantHashValue(95)) = add.BuildLabelTextOffset(GetString(3449125), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                add.EndGroup()
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(137), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(213)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(111)) = add.MakeFooter(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(118)) = add.MakeFooter(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                add.SavePage()
                add.SetMargins(ConstantHashValue(149), ConstantHashValue(309))
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449256), GetString(3449251))
                ' The first column has thirteen buttons here. It includes the extra slot
                ' ConstantHashValue(208) button and gives the slot ConstantHashValue(57) button
                ' texts of its own.
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3455028), GetString(3455004))
                comp(ConstantHashValue(208)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3454993), GetString(3454991))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456476), GetString(3449286))
                comp(ConstantHashValue(728)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456456), GetString(3456453))
                comp(ConstantHashValue(52)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456294), GetString(3456275))
                comp(ConstantHashValue(730)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456279), GetString(3456260))
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456376), GetString(3456373))
                comp(ConstantHashValue(732)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456361), GetString(3456358))
                comp(ConstantHashValue(271)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456828), GetString(3456809))
                comp(ConstantHashValue(1790)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456813), GetString(3456793))
                add.RestorePage()
                add.LayoutColumns(ConstantHashValue(264), ConstantHashValue(137), ConstantHashValue(309))
                comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449422), GetString(3449523))
                comp(ConstantHashValue(117)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449500), GetString(3449475))
                comp(ConstantHashValue(236)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449585), GetString(3449565))
                comp(ConstantHashValue(233)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449629), GetString(3449726))
                comp(ConstantHashValue(238)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449703), GetString(3449666))

            ' This branch repeats the +1 branch call for call, except for the fifth argument of
            ' the joined-text button, the texts and lookups of the range buttons that follow it,
            ' and LayoutPanelA's first lookup.
            Case ConstantHashValue(806) + 3
                Dim metrics As PanelLayoutHelper.StyleMetrics
                title = GetString(3451837)
                number = ConstantHashValue(272)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                combined = GetString(3456046)
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4912), ConstantHashValue(4913), add.DefaultText(combined, ""), ConstantHashValue(265))
                comp(ConstantHashValue(1850)) = add.FormatPlain(GetString(3449866))
                comp(ConstantHashValue(107)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3449980), ConstantHashValue(1), ConstantHashValue(2508), ConstantHashValue(4914), GetString(3449958), ConstantHashValue(659))
                comp(ConstantHashValue(116)) = add.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(3449949), GetString(3450045), ConstantHashValue(1863), ConstantHashValue(4915), ConstantHashValue(338))
                comp(ConstantHashValue(148)) = add.FormatPlain(GetString(3450035))
                comp(ConstantHashValue(6)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3456504), ConstantHashValue(0), ConstantHashValue(4929), ConstantHashValue(1300), "", ConstantHashValue(85))
                comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450084), ConstantHashValue(0), ConstantHashValue(4917), ConstantHashValue(4918), GetString(3450079), ConstantHashValue(659))
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3450170), GetString(3450156), ConstantHashValue(338))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(1105)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3450327), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(1370)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3450424), GetString(3450409), ConstantHashValue(274), ConstantHashValue(2584))
                comp(ConstantHashValue(416)) = add.FormatPlain(GetString(3450384))
                ' The parts assembly is identical to the +1 branch, with the same five texts and
                ' the same index layout, so the joined text is the same.
                partB = GetString(3449825)
                partC = GetString(3449821)
                partD = GetString(3456060)
                partE = GetString(3456053)
                partF = GetString(3456346)
                Dim parts(ConstantHashValue(68) - 1) As String
                parts(ConstantHashValue(0)) = partC
                parts(ConstantHashValue(1)) = partD
                parts(ConstantHashValue(2)) = partE
                parts(ConstantHashValue(12)) = partF
                parts(ConstantHashValue(7)) = GetString(3456349)
                parts(ConstantHashValue(15)) = partB
                parts(ConstantHashValue(8)) = partD
                parts(ConstantHashValue(6)) = partE
                parts(ConstantHashValue(24)) = GetString(3456349)
                parts(ConstantHashValue(25)) = partB
                parts(ConstantHashValue(4)) = partC
                parts(ConstantHashValue(3)) = partE
                parts(ConstantHashValue(31)) = GetString(3456349)
                parts(ConstantHashValue(48)) = partB
                parts(ConstantHashValue(18)) = partC
                parts(ConstantHashValue(67)) = partD
                parts(ConstantHashValue(26)) = GetString(3456349)
                ' The joined text replaces the header text that combined held until now, after the
                ' header cell has already been built from it.
                combined = String.Concat(parts)
                ' The fifth argument is ConstantHashValue(4936) here, compared with
                ' ConstantHashValue(4930) in the +1 branch.
                comp(ConstantHashValue(9)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3450380), ConstantHashValue(1), ConstantHashValue(2512), ConstantHashValue(4936), add.DefaultText(combined, ""), ConstantHashValue(338))
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456420), GetString(3450582), ConstantHashValue(625), ConstantHashValue(4937))
                comp(ConstantHashValue(191)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3455067), GetString(3456064), ConstantHashValue(808), ConstantHashValue(304))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(3456068), GetString(3450582), ConstantHashValue(803), ConstantHashValue(294))
                ' Slot ConstantHashValue(636) again holds a range button, so BuildLabelA below
                ' goes to ConstantHashValue(633) as in the other joined-text branches.
                comp(ConstantHashValue(636)) = add.BuildRangeButton(CType(ConstantHashValue(198), _RangeType), GetString(3455160), GetString(3455120), ConstantHashValue(807), ConstantHashValue(106))
                comp(ConstantHashValue(218)) = add.BuildRangeButton(CType(ConstantHashValue(96), _RangeType), GetString(3456194), GetString(3455114), ConstantHashValue(2044), ConstantHashValue(136))
                comp(ConstantHashValue(61)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3455220), GetString(3455196), ConstantHashValue(808), ConstantHashValue(295))
                comp(ConstantHashValue(49)) = add.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(3456639), GetString(3455190), ConstantHashValue(2422), ConstantHashValue(287))
                comp(ConstantHashValue(62)) = add.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(3455178), GetString(3455196), ConstantHashValue(808), ConstantHashValue(297))
                comp(ConstantHashValue(50)) = add.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(3456735), GetString(3455190), ConstantHashValue(2422), ConstantHashValue(298))
                add.MoveTo(ConstantHashValue(98), ConstantHashValue(206))
                comp(ConstantHashValue(177)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                comp(ConstantHashValue(18)) = add.BuildLabelTextBasic(GetString(3448892), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(262)) = add.BuildLabelTextBasic(GetString(3448869), ConstantHashValue(0), ConstantHashValue(207))
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(109))
                add.BeginGroup()
                comp(ConstantHashValue(109)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                comp(ConstantHashValue(633)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(272)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(364)) = add.TextHeadingC()
                add.SetLeftMargin(ConstantHashValue(137))
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(147)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(110)) = add.MakeTitle(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(360)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                metrics.LabelWidth = ConstantHashValue(258)
                metrics.ControlWidth = ConstantHashValue(170)
                ' LayoutPanelA gets ConstantHashValue(4938) as its first lookup here.
                PanelLayoutHelper.LayoutPanelA(ConstantHashValue(4938), metrics, comp, add, ConstantHashValue(659))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(728))
                comp(ConstantHashValue(26)) = add.FormatPlain(GetString(3449080))
                comp(ConstantHashValue(4)) = add.BuildLabelTextBasic(GetString(3449066), ConstantHashValue(0), ConstantHashValue(3374))
                comp(ConstantHashValue(97)) = add.BuildIndexedButtonBasic()
                add.BeginGroup()
                comp(ConstantHashValue(95)) = add.BuildLabelTextOffset(GetString(3449125), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                add.EndGroup()
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(137), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(213)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(111)) = add.MakeFooter(GetString(3448909), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(118)) = add.MakeFooter(GetString(3449008), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                add.SavePage()
                add.SetMargins(ConstantHashValue(149), ConstantHashValue(309))
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449256), GetString(3449251))
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456480), GetString(3449296))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456476), GetString(3449286))
                comp(ConstantHashValue(728)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456456), GetString(3456453))
                comp(ConstantHashValue(52)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456294), GetString(3456275))
                comp(ConstantHashValue(730)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456279), GetString(3456260))
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456376), GetString(3456373))
                comp(ConstantHashValue(732)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456361), GetString(3456358))
                comp(ConstantHashValue(271)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456828), GetString(3456809))
                comp(ConstantHashValue(1790)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3456813), GetString(3456793))
                ' The second column here repeats the same RestorePage, LayoutColumns and five
                ' button calls as the other ConstantHashValue(806) branches.
                add.RestorePage()
                add.LayoutColumns(ConstantHashValue(264), ConstantHashValue(137), ConstantHashValue(309))
                comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449422), GetString(3449523))
                comp(ConstantHashValue(117)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449500), GetString(3449475))
                comp(ConstantHashValue(236)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449585), GetString(3449565))
                comp(ConstantHashValue(233)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449629), GetString(3449726))
                comp(ConstantHashValue(238)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449703), GetString(3449666))

            ' The label list mixes a single value with a To range whose two bounds are both
            ' computed. Any id from ConstantHashValue(815) to ConstantHashValue(815) plus
            ' ConstantHashValue(1), inclusive, lands here. The nested Selects inside test
            ' ConstantHashValue(3305), ConstantHashValue(815) and ConstantHashValue(811), so an
            ' admitted id that matches none of them skips every id-specific call, leaving those
            ' slots Nothing.
            Case ConstantHashValue(3305), ConstantHashValue(815) To ConstantHashValue(815) + ConstantHashValue(1)
                title = GetString(3455536)
                ' number is ConstantHashValue(773), and the fourth footer is written to slot
                ' ConstantHashValue(773), which requires ConstantHashValue(1) to be at least one.
                number = ConstantHashValue(773)
                ReDim comp(number + ConstantHashValue(1) - 1)
                ' The visibility call depends on id: ConstantHashValue(708) for the first pair of
                ' ids, ConstantHashValue(306) for ConstantHashValue(811).
                Select Case id
                    Case ConstantHashValue(3305), ConstantHashValue(815)
                        add.SetPageVisibility(ConstantHashValue(708), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                    Case ConstantHashValue(811)
                        add.SetPageVisibility(ConstantHashValue(306), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                End Select
                ' partB is reused: it is overwritten when the second group of texts is fetched, so
                ' the first join has to be done before that reassignment.
                partB = GetString(3455489)
                partF = GetString(3455563)
                partG = GetString(3455672)
                ' partsA has length ConstantHashValue(15) and receives five entries. Concat orders
                ' them by the values of the index lookups, and the unwritten slots contribute
                ' nothing.
                Dim partsA(ConstantHashValue(15) - 1) As String
                partsA(ConstantHashValue(0)) = partF
                partsA(ConstantHashValue(1)) = GetString(3456349)
                partsA(ConstantHashValue(2)) = partG
                partsA(ConstantHashValue(12)) = GetString(3456349)
                partsA(ConstantHashValue(7)) = partB
                combined = String.Concat(partsA)
                ' The header cell uses the first joined text through DefaultText with an empty
                ' fallback, plus lookups ConstantHashValue(1084), ConstantHashValue(4939) and
                ' ConstantHashValue(137).
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(1), ConstantHashValue(1084), ConstantHashValue(4939), add.DefaultText(combined, ""), ConstantHashValue(137))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3455630), GetString(3455738), ConstantHashValue(116))
                ' Only ConstantHashValue(3305) gets the second sized button in slot
                ' ConstantHashValue(4). The ids from the range leave that slot empty.
                If id = ConstantHashValue(3305) Then
                    comp(ConstantHashValue(4)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3455724), GetString(3455704), ConstantHashValue(116))
                End If
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3455769), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                ' partA through partD are reassigned before the second join. partsB has length
                ' ConstantHashValue(6) and takes seven entries, including index
                ' ConstantHashValue(15), which sized partsA above; every one of these indices must
                ' be below ConstantHashValue(6).
                partA = GetString(3455836)
                partB = GetString(3455813)
                partC = GetString(3455927)
                partD = GetString(3455903)
                Dim partsB(ConstantHashValue(6) - 1) As String
                partsB(ConstantHashValue(0)) = partA
                partsB(ConstantHashValue(1)) = GetString(3456349)
                partsB(ConstantHashValue(2)) = partB
                partsB(ConstantHashValue(12)) = GetString(3456349)
                partsB(ConstantHashValue(7)) = partC
                partsB(ConstantHashValue(15)) = GetString(3456349)
                partsB(ConstantHashValue(8)) = partD
                combined = String.Concat(partsB)
                ' The button text is GetString(3454056) followed by the joined text. VB's & treats
                ' a Nothing operand as empty, so a prefix "p:" with combined "ab" gives "p:ab".
                comp(ConstantHashValue(518)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3454005), GetString(3454056) & combined, ConstantHashValue(264))
                ' These range buttons of type ConstantHashValue(458) share the second text
                ' GetString(3454018) and the fourth lookup ConstantHashValue(330), and differ in
                ' first text and final lookup. The ConstantHashValue(644), ConstantHashValue(88)
                ' and ConstantHashValue(648) range buttons that follow use texts and lookups of
                ' their own.
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(3454043), GetString(3454018), ConstantHashValue(330), ConstantHashValue(641))
                comp(ConstantHashValue(13)) = add.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(3454123), GetString(3454018), ConstantHashValue(330), ConstantHashValue(670))
                comp(ConstantHashValue(14)) = add.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(3454088), GetString(3454018), ConstantHashValue(330), ConstantHashValue(671))
                comp(ConstantHashValue(17)) = add.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(3454207), GetString(3454194), ConstantHashValue(645), ConstantHashValue(646))
                comp(ConstantHashValue(519)) = add.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(3454187), GetString(3454018), ConstantHashValue(330), ConstantHashValue(672))
                comp(ConstantHashValue(71)) = add.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(3454156), GetString(3454260), ConstantHashValue(649), ConstantHashValue(650))
                ' The third join fills partsC, which has length ConstantHashValue(25), with nine
                ' entries alternating between the five parts and GetString(3456349). partE is
                ' placed at index ConstantHashValue(24).
                partA = GetString(3454251)
                partB = GetString(3454229)
                partC = GetString(3454212)
                partD = GetString(3454323)
                partE = GetString(3454385)
                Dim partsC(ConstantHashValue(25) - 1) As String
                partsC(ConstantHashValue(0)) = partA
                partsC(ConstantHashValue(1)) = GetString(3456349)
                partsC(ConstantHashValue(2)) = partB
                partsC(ConstantHashValue(12)) = GetString(3456349)
                partsC(ConstantHashValue(7)) = partC
                partsC(ConstantHashValue(15)) = GetString(3456349)
                partsC(ConstantHashValue(8)) = partD
                partsC(ConstantHashValue(6)) = GetString(3456349)
                partsC(ConstantHashValue(24)) = partE
                combined = String.Concat(partsC)
                ' The second prefixed button uses the same GetString(3454056) prefix and size
                ' lookup ConstantHashValue(264) as the first, with the third joined text.
                comp(ConstantHashValue(152)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3454442), GetString(3454056) & combined, ConstantHashValue(264))
                ' The first two calls here repeat the slot ConstantHashValue(13) and
                ' ConstantHashValue(14) range buttons exactly, into new slots. The
                ' ConstantHashValue(644) and ConstantHashValue(648) calls repeat earlier ones with
                ' only their final lookups changed, to ConstantHashValue(651) and
                ' ConstantHashValue(652).
                comp(ConstantHashValue(398)) = add.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(3454123), GetString(3454018), ConstantHashValue(330), ConstantHashValue(670))
                comp(ConstantHashValue(520)) = add.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(3454088), GetString(3454018), ConstantHashValue(330), ConstantHashValue(671))
                comp(ConstantHashValue(521)) = add.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(3454207), GetString(3454194), ConstantHashValue(645), ConstantHashValue(651))
                comp(ConstantHashValue(522)) = add.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(3454156), GetString(3454260), ConstantHashValue(649), ConstantHashValue(652))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                comp(ConstantHashValue(298)) = add.FormatRaw(GetString(3454438))
                ' This call matches the +3 branch's slot ConstantHashValue(2) range button,
                ' including the final ConstantHashValue(160).
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3454422), GetString(3456764), ConstantHashValue(117), ConstantHashValue(160))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3454510), GetString(3456298), ConstantHashValue(116), ConstantHashValue(4940))
                ' The spacer goes to slot ConstantHashValue(191) and the plain label to
                ' ConstantHashValue(678). This block has no sized labels.
                comp(ConstantHashValue(191)) = add.BuildSpacer(ConstantHashValue(15))
                comp(ConstantHashValue(678)) = add.BuildLabelPlain(GetString(3454464))
                ' The ConstantHashValue(811) arm uses a different FormatRaw text, gives the slot
                ' ConstantHashValue(7) range button its own text and lookup, and adds a second
                ' range button in slot ConstantHashValue(16). The first pair of ids shares one
                ' arm.
                Select Case id
                    Case ConstantHashValue(3305), ConstantHashValue(815)
                        comp(ConstantHashValue(299)) = add.FormatRaw(GetString(3454627))
                        comp(ConstantHashValue(329)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                        comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3454595), GetString(3456764), ConstantHashValue(465), ConstantHashValue(4250))
                    Case ConstantHashValue(811)
                        comp(ConstantHashValue(299)) = add.FormatRaw(GetString(3454904))
                        comp(ConstantHashValue(329)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                        comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3454936), GetString(3456764), ConstantHashValue(465), ConstantHashValue(4941))
                        comp(ConstantHashValue(16)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3453110), GetString(3456764), ConstantHashValue(465), ConstantHashValue(4942))
                End Select
                ' MoveTo starts from ConstantHashValue(953) here, a value used by no other branch.
                add.MoveTo(ConstantHashValue(953), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' The label argument ConstantHashValue(28) matches the slot the grouped separator
                ' is written to just below.
                comp(ConstantHashValue(30)) = add.BuildLabelForIndex(ConstantHashValue(28))
                add.BeginGroup()
                comp(ConstantHashValue(28)) = add.BuildSeparator()
                add.EndGroup()
                ' LayoutDefault gets ConstantHashValue(1) as its first argument only in this
                ' group; every other branch passes ConstantHashValue(0).
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), comp, add)
                comp(ConstantHashValue(218)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(471)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                ' SavePage is called here, before the titles, unlike the other branches. The two
                ' RestorePage calls below pair with it, ahead of the second and third title
                ' columns.
                add.SavePage()
                add.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(180)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3443934), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' BackupPage, called after the first three titles, pairs with the RestoreBackup
                ' after the third title column. Both calls take the Boolean result of comparing
                ' ConstantHashValue(1) with zero, and everything between them is arranged in the
                ' extra title columns.
                add.BackupPage(ConstantHashValue(1) <> 0)
                add.RestorePage()
                ' The second title column starts at LayoutColumns(ConstantHashValue(728),
                ' ConstantHashValue(37), ConstantHashValue(206)), after returning to the point
                ' saved before the titles.
                add.LayoutColumns(ConstantHashValue(728), ConstantHashValue(37), ConstantHashValue(206))
                comp(ConstantHashValue(528)) = add.MakeTitle(GetString(3443917), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The title in slot ConstantHashValue(274) depends on id, and the footer in slot
                ' ConstantHashValue(301) below repeats whichever text is chosen here.
                Select Case id
                    Case ConstantHashValue(3305), ConstantHashValue(815)
                        comp(ConstantHashValue(274)) = add.MakeTitle(GetString(3444026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case ConstantHashValue(811)
                        comp(ConstantHashValue(274)) = add.MakeTitle(GetString(3444014), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                comp(ConstantHashValue(472)) = add.MakeTitle(GetString(3443987), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                add.RestorePage()
                ' The third title column starts at LayoutColumns(ConstantHashValue(1092),
                ' ConstantHashValue(137), ConstantHashValue(206)), again after a RestorePage.
                add.LayoutColumns(ConstantHashValue(1092), ConstantHashValue(137), ConstantHashValue(206))
                comp(ConstantHashValue(72)) = add.MakeTitle(GetString(3443973), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(448)) = add.MakeTitle(GetString(3444086), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' RestoreBackup closes the pair opened by BackupPage, before the FormatPlain and
                ' the sized button that precede the grid layout.
                add.RestoreBackup(ConstantHashValue(1) <> 0)
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB takes two trailing lookups and a first lookup that depends on id. An
                ' admitted id that matches neither arm reaches the footers without any grid pass.
                Select Case id
                    Case ConstantHashValue(3305), ConstantHashValue(815)
                        PanelLayoutHelper.LayoutGridB(ConstantHashValue(4184), comp, add, ConstantHashValue(85), ConstantHashValue(1))
                    Case ConstantHashValue(811)
                        PanelLayoutHelper.LayoutGridB(ConstantHashValue(4943), comp, add, ConstantHashValue(85), ConstantHashValue(1))
                End Select
                ' This group calls SetPageVisibility with ConstantHashValue(218) and
                ' ConstantHashValue(85) where the other branches call MoveTo with the same pair.
                add.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(309), ConstantHashValue(206))
                ' There are seven footers. The first six repeat the title texts of the first two
                ' title columns. The last uses GetString(3444102), and the third-column title
                ' texts have no footers.
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(42)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(43)) = add.MakeFooter(GetString(3443934), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This footer is the entry stored at the slot equal to number.
                comp(ConstantHashValue(773)) = add.MakeFooter(GetString(3443917), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Select Case id
                    Case ConstantHashValue(3305), ConstantHashValue(815)
                        comp(ConstantHashValue(301)) = add.MakeFooter(GetString(3444026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case ConstantHashValue(811)
                        comp(ConstantHashValue(301)) = add.MakeFooter(GetString(3444014), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                comp(ConstantHashValue(474)) = add.MakeFooter(GetString(3443987), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(657)) = add.MakeFooter(GetString(3444102), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                ' A second SavePage starts the button rows, paired with the RestorePage before the
                ' second button column.
                add.SavePage()
                add.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                ' Only ConstantHashValue(3305) moves the left margin and adds the slot
                ' ConstantHashValue(85) button. The other ids start their row from the margins set
                ' just above.
                If id = ConstantHashValue(3305) Then
                    add.SetLeftMargin(ConstantHashValue(141))
                    comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3444460), GetString(3444626))
                End If
                ' The second texts of the next three buttons, GetString(3454123),
                ' GetString(3454088) and GetString(3454207), are the first texts of the range
                ' buttons built earlier in this branch.
                comp(ConstantHashValue(194)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3442775), GetString(3442758))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3442921), GetString(3454123))
                comp(ConstantHashValue(51)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3442955), GetString(3454088))
                comp(ConstantHashValue(563)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443027), GetString(3454207))
                comp(ConstantHashValue(658)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443186), GetString(3443152))
                ' RestorePage followed by LayoutColumns(ConstantHashValue(42),
                ' ConstantHashValue(206), ConstantHashValue(309)) starts the second button column.
                add.RestorePage()
                add.LayoutColumns(ConstantHashValue(42), ConstantHashValue(206), ConstantHashValue(309))
                comp(ConstantHashValue(60)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(115)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                ' The second text here repeats the third title text GetString(3443934).
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443254), GetString(3443934))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443225), GetString(3443211))
                ' The ConstantHashValue(811) arm gives slot ConstantHashValue(58) different texts
                ' and adds a button in slot ConstantHashValue(59). The first pair of ids shares
                ' one arm.
                Select Case id
                    Case ConstantHashValue(3305), ConstantHashValue(815)
                        comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443322), GetString(3443391))
                    Case ConstantHashValue(811)
                        comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443379), GetString(3443354))
                        comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443359), GetString(3443411))
                End Select

            ' The three labels are offsets 0, 3 and 7 from ConstantHashValue(392). The id tests
            ' inside use separate lookups, ConstantHashValue(959), ConstantHashValue(3535) and
            ' ConstantHashValue(392), so each id-specific call runs only when id equals one of
            ' those values.
            Case ConstantHashValue(392), ConstantHashValue(392) + 3, ConstantHashValue(392) + 7
                title = GetString(3455536)
                number = ConstantHashValue(518)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' The header cell uses ConstantHashValue(2378), ConstantHashValue(4954) and
                ' trailing ConstantHashValue(316). Its text GetString(3445147) is shared with the
                ' following group.
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(15), ConstantHashValue(2378), ConstantHashValue(4954), add.DefaultText(GetString(3445147), ""), ConstantHashValue(316))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3445211), GetString(3455738), ConstantHashValue(116))
                ' The extra sized button in slot ConstantHashValue(4) is added only when id equals
                ' ConstantHashValue(959), with size ConstantHashValue(116).
                If id = ConstantHashValue(959) Then
                    comp(ConstantHashValue(4)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447458), GetString(3455704), ConstantHashValue(116))
                End If
                ' The first text GetString(3445190) is shared with the following group. The second
                ' text and size match the ConstantHashValue(1146) group.
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3445190), GetString(3447424), ConstantHashValue(149))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3455769), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3448370), GetString(3447560), ConstantHashValue(274), ConstantHashValue(3125))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                comp(ConstantHashValue(296)) = add.FormatRaw(GetString(3447557))
                ' The slot ConstantHashValue(2) range button passes ConstantHashValue(4369) as its
                ' final lookup; the following group uses ConstantHashValue(4371) with a different
                ' first text.
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3454422), GetString(3456764), ConstantHashValue(117), ConstantHashValue(4369))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3445386), GetString(3456298), ConstantHashValue(116), ConstantHashValue(4955))
                comp(ConstantHashValue(297)) = add.FormatRaw(GetString(3454627))
                comp(ConstantHashValue(117)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' When id equals ConstantHashValue(3535), the typed button gets
                ' ConstantHashValue(1414) instead of ConstantHashValue(4956), and the slot
                ' ConstantHashValue(7) range button gets ConstantHashValue(4368) instead of
                ' ConstantHashValue(4367). Nothing else about these calls changes.
                If id = ConstantHashValue(3535) Then
                    comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3445467), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(1414), GetString(3445562), ConstantHashValue(136))
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3445528), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4368))
                Else
                    comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3445467), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(4956), GetString(3445562), ConstantHashValue(136))
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3445528), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4367))
                End If
                ' The typed button matches the ConstantHashValue(984)+n branches except for its
                ' fifth argument, ConstantHashValue(4957).
                comp(ConstantHashValue(147)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3448079), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(4957), GetString(3448171), ConstantHashValue(115))
                ' The same id test selects five final lookups for the next range buttons:
                ' ConstantHashValue(4958) to ConstantHashValue(4961) with ConstantHashValue(1106)
                ' for ConstantHashValue(3535), otherwise ConstantHashValue(2960) and
                ' ConstantHashValue(4962) to ConstantHashValue(4965). Slot ConstantHashValue(108)
                ' is filled only in this group and the next.
                If id = ConstantHashValue(3535) Then
                    comp(ConstantHashValue(110)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448167), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4958))
                    comp(ConstantHashValue(213)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448133), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4959))
                    comp(ConstantHashValue(111)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448237), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4960))
                    comp(ConstantHashValue(118)) = add.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(3448213), GetString(3456172), ConstantHashValue(180), ConstantHashValue(1106))
                    comp(ConstantHashValue(108)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3447951), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4961))
                Else
                    comp(ConstantHashValue(110)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448167), GetString(3456764), ConstantHashValue(180), ConstantHashValue(2960))
                    comp(ConstantHashValue(213)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448133), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4962))
                    comp(ConstantHashValue(111)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448237), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4963))
                    comp(ConstantHashValue(118)) = add.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(3448213), GetString(3456172), ConstantHashValue(180), ConstantHashValue(4964))
                    comp(ConstantHashValue(108)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3447951), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4965))
                End If
                ' MoveTo starts from ConstantHashValue(146), as in the ConstantHashValue(984)+3
                ' branch.
                add.MoveTo(ConstantHashValue(146), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' The index label sits at the slot equal to number, ConstantHashValue(518), so
                ' FormatDefault below goes to ConstantHashValue(301).
                comp(ConstantHashValue(518)) = add.BuildLabelForIndex(ConstantHashValue(16))
                add.BeginGroup()
                comp(ConstantHashValue(16)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                comp(ConstantHashValue(52)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(301)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(102)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third title text GetString(3468313) appears only in this group and is
                ' repeated by the third footer.
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3468313), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(107)) = add.MakeTitle(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(203)) = add.MakeTitle(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(4966) as its first lookup in this group.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4966), comp, add, ConstantHashValue(85))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(9)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(112)) = add.MakeFooter(GetString(3468313), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(10)) = add.MakeFooter(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(204)) = add.MakeFooter(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                ' Here SavePage and SetMargins sit inside each arm, unlike the other branches. An
                ' id that matches none of the arms reaches the row buttons below without those two
                ' calls and with slot ConstantHashValue(85) left Nothing. The arms set margins of
                ' (ConstantHashValue(584), ConstantHashValue(309)), (ConstantHashValue(238),
                ' ConstantHashValue(309)) and (ConstantHashValue(584), ConstantHashValue(116)).
                Select Case id
                    Case ConstantHashValue(392)
                        add.SavePage()
                        add.SetMargins(ConstantHashValue(584), ConstantHashValue(309))
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468303), GetString(3444626))
                    Case ConstantHashValue(3535)
                        add.SavePage()
                        add.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468365), GetString(3444626))
                    Case ConstantHashValue(959)
                        add.SavePage()
                        add.SetMargins(ConstantHashValue(584), ConstantHashValue(116))
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468407), GetString(3444626))
                End Select
                ' The slot ConstantHashValue(54) button uses GetString(3468434) as its first text
                ' where other groups use GetString(3448263). Its second text still repeats the
                ' slot ConstantHashValue(8) range button.
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468434), GetString(3448370))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3443254), GetString(3448349))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448325), GetString(3468553))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468652), GetString(3468633))
                ' These three buttons repeat the range-button texts as second texts, as in the
                ' ConstantHashValue(984)+n branches.
                comp(ConstantHashValue(218)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448538), GetString(3448167))
                comp(ConstantHashValue(49)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448522), GetString(3448133))
                comp(ConstantHashValue(50)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448632), GetString(3448237))
                comp(ConstantHashValue(271)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468748), GetString(3468860))
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448630), GetString(3448592))

            ' This group mirrors the previous one. It differs in number (ConstantHashValue(750)),
            ' the header-cell lookups, a few texts, the ids tested (ConstantHashValue(3302),
            ' ConstantHashValue(1251), ConstantHashValue(3281)), the panel lookup and the row
            ' margins.
            Case ConstantHashValue(392) + 1, ConstantHashValue(392) + 4, ConstantHashValue(392) + 8
                title = GetString(3455536)
                number = ConstantHashValue(750)
                ReDim comp(number + ConstantHashValue(1) - 1)
                add.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' The header cell uses ConstantHashValue(2377) and ConstantHashValue(4967) with
                ' the same text and trailing lookup as the previous group.
                comp(ConstantHashValue(1)) = add.FormatCellRange(ConstantHashValue(15), ConstantHashValue(2377), ConstantHashValue(4967), add.DefaultText(GetString(3445147), ""), ConstantHashValue(316))
                comp(ConstantHashValue(295)) = add.FormatPlain(GetString(3450035))
                comp(ConstantHashValue(6)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3468865), GetString(3455738), ConstantHashValue(85))
                ' The extra slot ConstantHashValue(4) button is added only when id equals
                ' ConstantHashValue(3302). Its size lookup is ConstantHashValue(85), compared with
                ' ConstantHashValue(116) in the previous group.
                If id = ConstantHashValue(3302) Then
                    comp(ConstantHashValue(4)) = add.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(3447458), GetString(3455704), ConstantHashValue(85))
                End If
                comp(ConstantHashValue(11)) = add.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), GetString(3445190), GetString(3447424), ConstantHashValue(149))
                comp(ConstantHashValue(23)) = add.FormatPlain(GetString(3450129))
                comp(ConstantHashValue(21)) = add.FormatPlain(GetString(3450202))
                comp(ConstantHashValue(272)) = add.FormatPlain(GetString(3450286))
                comp(ConstantHashValue(25)) = add.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(3450258), GetString(3450331), ConstantHashValue(174), ConstantHashValue(175))
                comp(ConstantHashValue(24)) = add.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(3450320), GetString(3455769), ConstantHashValue(43), ConstantHashValue(176))
                comp(ConstantHashValue(273)) = add.FormatPlain(GetString(3450316))
                comp(ConstantHashValue(8)) = add.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(3448370), GetString(3447560), ConstantHashValue(274), ConstantHashValue(3125))
                comp(ConstantHashValue(282)) = add.FormatPlain(GetString(3450384))
                comp(ConstantHashValue(296)) = add.FormatRaw(GetString(3447557))
                ' Slot ConstantHashValue(2) has its own first text and final lookup. Slot
                ' ConstantHashValue(12) uses ConstantHashValue(236) and GetString(3446777), as in
                ' the ConstantHashValue(1146) group.
                comp(ConstantHashValue(2)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3469236), GetString(3456764), ConstantHashValue(117), ConstantHashValue(4371))
                comp(ConstantHashValue(12)) = add.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(3445386), GetString(3446777), ConstantHashValue(236), ConstantHashValue(4968))
                comp(ConstantHashValue(297)) = add.FormatRaw(GetString(3454627))
                comp(ConstantHashValue(117)) = add.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' ConstantHashValue(1251) plays the role that ConstantHashValue(3535) plays in the
                ' previous group. In the Else arm, though, the slot ConstantHashValue(7) range
                ' button passes ConstantHashValue(11) as its fourth argument instead of
                ' ConstantHashValue(180).
                If id = ConstantHashValue(1251) Then
                    comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3445467), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(1414), GetString(3445562), ConstantHashValue(136))
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3445528), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4368))
                Else
                    comp(ConstantHashValue(15)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3445467), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(4956), GetString(3445562), ConstantHashValue(136))
                    comp(ConstantHashValue(7)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3445528), GetString(3456764), ConstantHashValue(11), ConstantHashValue(4367))
                End If
                comp(ConstantHashValue(147)) = add.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(3448079), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(4957), GetString(3448171), ConstantHashValue(115))
                ' This test selects the same five final lookups as the previous group, keyed on
                ' ConstantHashValue(1251).
                If id = ConstantHashValue(1251) Then
                    comp(ConstantHashValue(110)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448167), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4958))
                    comp(ConstantHashValue(213)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448133), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4959))
                    comp(ConstantHashValue(111)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448237), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4960))
                    comp(ConstantHashValue(118)) = add.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(3448213), GetString(3456172), ConstantHashValue(180), ConstantHashValue(1106))
                    comp(ConstantHashValue(108)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3447951), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4961))
                Else
                    comp(ConstantHashValue(110)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448167), GetString(3456764), ConstantHashValue(180), ConstantHashValue(2960))
                    comp(ConstantHashValue(213)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448133), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4962))
                    comp(ConstantHashValue(111)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3448237), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4963))
                    comp(ConstantHashValue(118)) = add.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(3448213), GetString(3456172), ConstantHashValue(180), ConstantHashValue(4964))
                    comp(ConstantHashValue(108)) = add.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(3447951), GetString(3456764), ConstantHashValue(180), ConstantHashValue(4965))
                End If
                add.MoveTo(ConstantHashValue(146), ConstantHashValue(206))
                comp(ConstantHashValue(304)) = add.FormatPlain(GetString(3450879))
                comp(ConstantHashValue(3)) = add.BuildLabelTextBasic(GetString(3450824), ConstantHashValue(1), ConstantHashValue(207))
                ' The index label uses the slot equal to number, ConstantHashValue(750), leaving
                ' ConstantHashValue(518) free for FormatDefault below, as in the
                ' ConstantHashValue(1146) group.
                comp(ConstantHashValue(750)) = add.BuildLabelForIndex(ConstantHashValue(16))
                add.BeginGroup()
                comp(ConstantHashValue(16)) = add.BuildSeparator()
                add.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), comp, add)
                comp(ConstantHashValue(52)) = add.BuildLabelA()
                comp(ConstantHashValue(98)) = add.BuildLabelC()
                comp(ConstantHashValue(518)) = add.FormatDefault()
                comp(ConstantHashValue(27)) = add.BuildLabelB()
                comp(ConstantHashValue(136)) = add.TextHeadingC()
                comp(ConstantHashValue(65)) = add.MakeTitle(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(102)) = add.MakeTitle(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The third title text GetString(3468016) is used only here and in the matching
                ' footer.
                comp(ConstantHashValue(120)) = add.MakeTitle(GetString(3468016), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(107)) = add.MakeTitle(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(203)) = add.MakeTitle(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(307)) = add.FormatPlain(GetString(3448998))
                comp(ConstantHashValue(48)) = add.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(3448982), GetString(3448972), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(2323) as its first lookup in this group.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2323), comp, add, ConstantHashValue(85))
                add.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                comp(ConstantHashValue(64)) = add.TextHeadingE()
                add.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                comp(ConstantHashValue(41)) = add.MakeFooter(GetString(3450258), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(9)) = add.MakeFooter(GetString(3450320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(112)) = add.MakeFooter(GetString(3468016), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(10)) = add.MakeFooter(GetString(3448291), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(204)) = add.MakeFooter(GetString(3448281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                comp(ConstantHashValue(121)) = add.FormatPlain(GetString(3449119))
                ' As in the previous group, each arm makes its own SavePage and SetMargins calls.
                ' All three arms pass ConstantHashValue(238) as the first margin, and only
                ' ConstantHashValue(3302) passes ConstantHashValue(116) as the second.
                Select Case id
                    Case ConstantHashValue(3281)
                        add.SavePage()
                        add.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468303), GetString(3444626))
                    Case ConstantHashValue(1251)
                        add.SavePage()
                        add.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468365), GetString(3444626))
                    Case ConstantHashValue(3302)
                        add.SavePage()
                        add.SetMargins(ConstantHashValue(238), ConstantHashValue(116))
                        comp(ConstantHashValue(85)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468407), GetString(3444626))
                End Select
                comp(ConstantHashValue(54)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468434), GetString(3448370))
                comp(ConstantHashValue(59)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449273), GetString(3450320))
                comp(ConstantHashValue(55)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3449162), GetString(3450258))
                ' Only the slot ConstantHashValue(57) button differs from the previous group's
                ' row, with texts GetString(3465273) and GetString(3465255).
                comp(ConstantHashValue(57)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3465273), GetString(3465255))
                comp(ConstantHashValue(56)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448325), GetString(3468553))
                comp(ConstantHashValue(58)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468652), GetString(3468633))
                comp(ConstantHashValue(218)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448538), GetString(3448167))
                comp(ConstantHashValue(49)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448522), GetString(3448133))
                comp(ConstantHashValue(50)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448632), GetString(3448237))
                comp(ConstantHashValue(271)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3468748), GetString(3468860))
                ' This is the last write for these ids. When it returns, comp holds every slot
                ' written above and Nothing in the rest, up to the bound set by the ReDim.
                comp(ConstantHashValue(53)) = add.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(3448630), GetString(3448592))

        End Select

    End Sub

#End Region

End Module
