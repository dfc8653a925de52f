' Fills a string array with layout entries for one of five panel variants, picked by how far row
' lies past a base offset, and hands back a name and a column pointer through ByRef parameters.
' Each variant resizes arr, then interleaves two kinds of call. Builder calls on cls produce a
' string that is stored in a slot whose index comes from a ConstantTable2 lookup. State calls such
' as SetPageVisibility, SetMargins, SetPadding, BeginSection, SavePage and RestorePage change cls
' before the builders that follow them. Two PanelLayoutHelper routines receive arr and cls partway
' through and work on whatever has been filled so far. All five variants return the same name and
' pointer and size the array the same way; they differ in a few slots, the extra title, footer and
' button keys, and some numeric arguments.
Imports PASS_2025.Enums

''' <summary>
''' Module members need no instance, and Friend limits PopulateOptionItems to callers in the same
''' assembly. Nothing is kept at module level. Everything the routine produces leaves through its
''' ByRef parameters, and any layout state carried from one builder call to the next lives in the
''' cls argument.
''' </summary>
Friend Module OptionMenuBuilder

    ''' <summary>
    ''' Option panel layout for the procedure variants
    ''' </summary>
    ''' <param name="row">row of layout element to update</param>
    ''' <param name="name">name to return</param>
    ''' <param name="pointer_col">pointer col # to start with</param>
    ''' <param name="arr">array of layout strings</param>
    ''' <param name="cls">class layout output data</param>
    Public Sub PopulateOptionItems(ByRef row As Integer, ByRef name As String, ByRef pointer_col As Integer, ByRef arr() As String, ByRef cls As PanelLayoutHelper.PanelState)
        ' Scratch strings for the option lists. Each group inside a case reassigns the items it
        ' joins just before the join, so a value from an earlier group cannot leak into a later
        ' list. They are fresh locals on every call, and & treats an unassigned one as empty text.
        Dim list, item1, item2, item3, item4, item5, item6 As String

        ' The variant is row minus a base offset looked up from ConstantTable2, so callers pass an
        ' absolute row. With base B, row B selects case 0 and row B+4 selects case 4. Row B-1 or
        ' B+5 matches no Case, and the Sub returns without touching name, pointer_col, arr or cls,
        ' so the caller keeps its old array and values.
        Select Case row - ConstantTable2.ConstantHashValue(3146)

            ' Case 0 is the reference layout. The other four cases repeat this sequence of calls
            ' with a small set of slot, key and argument changes, each noted where it occurs.
            ' Content common to all variants therefore appears five times, and a change to it must
            ' be made in every block to keep the variants alike.
            Case 0
                ' Every case assigns this same name key and the same pointer lookup. A caller
                ' cannot tell which variant ran from these two outputs; only the array contents
                ' differ.
                name = StringTable.GetString(1371637)
                ' pointer_col is set before the ReDim because the array bound is computed from it.
                ' The same lookup, ConstantHashValue(448), later serves as the slot index of the
                ' first title, so that title lands exactly at index pointer_col. The ReDim bound
                ' must therefore stay at or above pointer_col.
                pointer_col = ConstantTable2.ConstantHashValue(448)
                ' ReDim without Preserve replaces the caller's array with a new one whose entries
                ' are all Nothing. Any slot the case does not fill, directly or through a layout
                ' helper, stays Nothing. ReDim takes an upper bound, not a length: with
                ' pointer_col P and added lookup K, indices 0 to P+K-1 exist, P+K slots in all. An
                ' index past that bound raises IndexOutOfRangeException at its assignment.
                ReDim arr(pointer_col + ConstantTable2.ConstantHashValue(1) - 1)
                ' Visibility is set on cls ahead of every builder in this case, so any builder
                ' that reads it sees this value. The Boolean argument is True whenever
                ' ConstantHashValue(1) returns non-zero. Cases 0 and 1 share this first argument,
                ' cases 2 and 3 share another, and case 4 has its own.
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The first list's strings are fetched into the item variables here. The join
                ' below reads them as item5, item6, item1, so the order of these fetches does not
                ' set the order of the list.
                item1 = StringTable.GetString(1371701)
                item4 = StringTable.GetString(1371770)
                item5 = StringTable.GetString(1370817)
                item6 = StringTable.GetString(1371022)
                ' The list text is the picked strings joined by a separator string from
                ' StringTable. For entries A, B and C with separator S, the result is A S B S C:
                ' two separators for three entries, none leading or trailing.
                list = item5 & StringTable.GetString(1369281) & item6 & StringTable.GetString(1369281) & item1
                ' BuildOptionList runs first, because VB evaluates arguments before the call, and
                ' its result becomes FormatCellRange's fourth argument. The formatted cell is
                ' stored in slot ConstantHashValue(1). That same lookup also supplies
                ' FormatCellRange's first argument and the K term of the ReDim bound, so changing
                ' it moves all three.
                arr(ConstantTable2.ConstantHashValue(1)) = cls.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), cls.BuildOptionList(list, ""), ConstantTable2.ConstantHashValue(116))
                ' A pair of checkboxes with the same second, fourth and fifth arguments, differing
                ' only in caption key and third argument. Every case builds this pair with
                ' identical arguments into the same two slots.
                arr(ConstantTable2.ConstantHashValue(164)) = cls.BuildCheckBox(StringTable.GetString(1369406), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(166)) = cls.BuildCheckBox(StringTable.GetString(1369562), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' This plain text and the typed button after it exist only in cases 0 and 1. Cases
                ' 2, 3 and 4 skip both, so those two slots stay Nothing there unless a layout
                ' helper writes them.
                arr(ConstantTable2.ConstantHashValue(295)) = cls.FormatPlain(StringTable.GetString(1368365))
                ' CType from an integer to _ButtonType does not check that the value names a
                ' defined member, so any lookup result converts. Case 1 builds this button with
                ' the same type, caption and third argument but a different middle numeric pair
                ' and last argument.
                arr(ConstantTable2.ConstantHashValue(18)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1374965), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3147), ConstantTable2.ConstantHashValue(3148), "", ConstantTable2.ConstantHashValue(265))
                ' The text keys of this entry and the next reappear as the second text of the
                ' closing buttons in slots ConstantHashValue(60) and ConstantHashValue(115).
                ' Changing a key in one place without the other makes the two entries show
                ' different text.
                arr(ConstantTable2.ConstantHashValue(287)) = cls.FormatPlain(StringTable.GetString(1374941))
                arr(ConstantTable2.ConstantHashValue(296)) = cls.FormatPlain(StringTable.GetString(1374931))
                arr(ConstantTable2.ConstantHashValue(272)) = cls.FormatPlain(StringTable.GetString(1374918))
                ' The caption keys of this range button and the next are reused further down, each
                ' as a title, a footer and a closing button. Those four uses of a key need to
                ' change together. Only the next button's last argument varies by case: cases 0
                ' and 1 pass one lookup, cases 2 to 4 another.
                arr(ConstantTable2.ConstantHashValue(25)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1375030), StringTable.GetString(1375093), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                arr(ConstantTable2.ConstantHashValue(24)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1375084), StringTable.GetString(1375077), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                arr(ConstantTable2.ConstantHashValue(273)) = cls.FormatPlain(StringTable.GetString(1372242))
                ' Second group: all four item variables are overwritten here, so nothing from the
                ' first list carries into the second.
                item1 = StringTable.GetString(1372309)
                item2 = StringTable.GetString(1372414)
                item3 = StringTable.GetString(1372791)
                item4 = StringTable.GetString(1372903)
                ' Four entries joined with the same separator in item1 to item4 order give three
                ' separators, following the pattern of the first list.
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4
                ' This typed button and the one in slot ConstantHashValue(152) share type, caption
                ' key, third argument and last argument. They differ in their middle numeric pair
                ' and in the list they receive: four entries here, five there. Every case builds
                ' both with the same arguments.
                arr(ConstantTable2.ConstantHashValue(518)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), list, ConstantTable2.ConstantHashValue(264))
                ' Six range buttons follow the four-entry button. Those cast from
                ' ConstantHashValue(458), and the one cast from ConstantHashValue(88), share the
                ' second text key and fourth argument ConstantHashValue(330); they differ in
                ' caption and last argument. The buttons typed by lookups 644 and 648 each use
                ' their own shared second key and fourth argument.
                arr(ConstantTable2.ConstantHashValue(8)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1360583), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                arr(ConstantTable2.ConstantHashValue(13)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(14)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(17)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                arr(ConstantTable2.ConstantHashValue(519)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1366859), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                arr(ConstantTable2.ConstantHashValue(71)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Third group: five fresh strings, again overwriting the item variables before
                ' they are joined.
                item1 = StringTable.GetString(1365040)
                item2 = StringTable.GetString(1365004)
                item3 = StringTable.GetString(1365073)
                item4 = StringTable.GetString(1365056)
                item5 = StringTable.GetString(1365183)
                ' Five entries give four separators, built the same way as the four-entry list.
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4 & StringTable.GetString(1369281) & item5
                arr(ConstantTable2.ConstantHashValue(152)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), list, ConstantTable2.ConstantHashValue(264))
                ' These four range buttons copy earlier definitions into new slots. The first two
                ' repeat the buttons in slots ConstantHashValue(13) and ConstantHashValue(14)
                ' argument for argument. The last two keep the types and texts of slots
                ' ConstantHashValue(17) and ConstantHashValue(71) but change the final argument.
                ' Editing an earlier button does not update its copy here.
                arr(ConstantTable2.ConstantHashValue(398)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(520)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(521)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                arr(ConstantTable2.ConstantHashValue(522)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                arr(ConstantTable2.ConstantHashValue(297)) = cls.FormatPlain(StringTable.GetString(1365124))
                ' The raw-formatted text is the first entry in this stretch that varies by case.
                ' Case 0 uses this key, and cases 1 to 4 all share a different one.
                arr(ConstantTable2.ConstantHashValue(282)) = cls.FormatRaw(StringTable.GetString(1365236))
                ' In case 0 this is the only range button after the raw text. Cases 1 to 4 insert
                ' another into slot ConstantHashValue(2) just before it, and case 4 adds one more
                ' in slot ConstantHashValue(12). This button's second text key and last argument
                ' vary from case to case.
                arr(ConstantTable2.ConstantHashValue(15)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(1365511), StringTable.GetString(1365605), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3149))
                ' Padding is changed on cls only between the last range button and the plain text
                ' below. Builders already stored are unaffected. Moving this call past a builder
                ' can change that builder's output if it reads padding from cls.
                cls.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(304)) = cls.FormatPlain(StringTable.GetString(1365688))
                ' The plain text before this label and the label itself are the first two entries
                ' built after SetPadding, and every case builds them with the same arguments.
                arr(ConstantTable2.ConstantHashValue(3)) = cls.BuildLabelTextBasic(StringTable.GetString(1365645), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label is built for index ConstantHashValue(28), the very slot the section
                ' break is stored into two statements later. The label itself sits in slot
                ' ConstantHashValue(30). If the break's slot lookup changes, this argument has to
                ' change with it.
                arr(ConstantTable2.ConstantHashValue(30)) = cls.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                ' The section break is the only entry built between BeginSection and ClearSection.
                ' Every later builder and LayoutDefault run after ClearSection has been called.
                cls.BeginSection()
                arr(ConstantTable2.ConstantHashValue(28)) = cls.BuildSectionBreak()
                cls.ClearSection()
                ' LayoutDefault receives arr and cls once the first group of slots is filled, so
                ' it can read those entries and can change cls or store entries of its own. Any
                ' slot assigned after this call overwrites whatever the helper may have put there,
                ' because the later assignment runs last.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), arr, cls)
                ' The three labels and the default format take no arguments. Anything that varies
                ' in their output must come from cls or other state outside this routine,
                ' including whatever LayoutDefault just left on cls.
                arr(ConstantTable2.ConstantHashValue(11)) = cls.BuildLabelA()
                arr(ConstantTable2.ConstantHashValue(98)) = cls.BuildLabelC()
                arr(ConstantTable2.ConstantHashValue(471)) = cls.FormatDefault()
                arr(ConstantTable2.ConstantHashValue(27)) = cls.BuildLabelB()
                ' TextHeadingC is stored in slot ConstantHashValue(136). That same lookup is the
                ' first argument of the LayoutColumns call near the end of the case.
                arr(ConstantTable2.ConstantHashValue(136)) = cls.TextHeadingC()
                ' Margins are set just before the title run and again just before the footer run,
                ' with the same two lookups both times. Titles and footers are therefore built
                ' under the same margin values, even though LayoutGridB and a visibility change
                ' run in between.
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' All titles pass the same six numeric arguments and differ only in text key and
                ' slot. Each of these keys except the first is reused for a footer, and some also
                ' head a closing button. The first title's slot is the pointer_col index.
                arr(ConstantTable2.ConstantHashValue(448)) = cls.MakeTitle(StringTable.GetString(1365734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(65)) = cls.MakeTitle(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(180)) = cls.MakeTitle(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(738)) = cls.MakeTitle(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(472)) = cls.MakeTitle(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(72)) = cls.MakeTitle(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This plain text and the full-height button after it are the last entries stored
                ' before LayoutGridB, so the helper can see both in arr. Every case builds them
                ' with the same arguments.
                arr(ConstantTable2.ConstantHashValue(307)) = cls.FormatPlain(StringTable.GetString(1365907))
                arr(ConstantTable2.ConstantHashValue(48)) = cls.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1365902), StringTable.GetString(1366009), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The first argument is the main per-case input to LayoutGridB: case 0 passes one
                ' lookup, cases 1 to 3 share another and case 4 has a third. The fourth argument
                ' equals the slot index of the first button after SavePage, and this routine has
                ' not assigned that slot when the helper runs.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3150), arr, cls, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' A second visibility setting, identical in all five cases, is applied before the
                ' footer run. Its second argument is the same ConstantHashValue(85) lookup just
                ' passed to LayoutGridB.
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                ' TextHeadingE is built after this visibility change and before the footer
                ' margins, just as TextHeadingC was built after LayoutDefault and before the title
                ' margins.
                arr(ConstantTable2.ConstantHashValue(278)) = cls.TextHeadingE()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Footers mirror the title run: same text keys, same order, same numeric arguments
                ' except the fourth. The first title key has no footer. Cases 1 to 4 keep this
                ' pairing for their extra keys, so adding a title without its footer, or the
                ' reverse, breaks the match.
                arr(ConstantTable2.ConstantHashValue(41)) = cls.MakeFooter(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(42)) = cls.MakeFooter(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(737)) = cls.MakeFooter(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(474)) = cls.MakeFooter(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(657)) = cls.MakeFooter(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This plain text is stored before SavePage, outside the save and restore bracket
                ' that follows.
                arr(ConstantTable2.ConstantHashValue(121)) = cls.FormatPlain(StringTable.GetString(1364154))
                ' SavePage and RestorePage bracket six buttons. The margin call made just inside
                ' the bracket is the state on cls when those buttons are built. RestorePage runs
                ' before LayoutColumns, so the closing buttons are built after the bracket has
                ' closed.
                cls.SavePage()
                ' These margin values differ from the pair used for titles and footers. The second
                ' value here reappears as the third argument of LayoutColumns.
                cls.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ' All six buttons in the bracket use the same type and last argument and differ in
                ' their two text keys and fourth argument. Every case builds these six with
                ' identical values in the same slots. The first one's slot is the lookup passed to
                ' LayoutGridB and to the second visibility call.
                arr(ConstantTable2.ConstantHashValue(85)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364119), StringTable.GetString(1364221), ConstantTable2.ConstantHashValue(3151), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(194)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364853), StringTable.GetString(1364946), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(55)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387576), StringTable.GetString(1387552), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(51)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387559), StringTable.GetString(1387543), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(563)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387525), StringTable.GetString(1387614), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(658)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387885), StringTable.GetString(1387141), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                ' Closing the bracket here keeps the margin change above limited to the six
                ' buttons. Calls after RestorePage continue from whatever state RestorePage leaves
                ' on cls.
                cls.RestorePage()
                ' LayoutColumns takes three lookups. The first equals the TextHeadingC slot index,
                ' the second matches the second value of the title and footer margin calls, and
                ' the third matches the second value of the margin call inside the bracket.
                cls.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The first two closing buttons reuse the captions of the two early range buttons.
                ' Their second texts use the keys of the two plain-text entries built near the
                ' top. Case 0 ends with three closing buttons; cases 1 to 3 add one in slot
                ' ConstantHashValue(57), and case 4 adds two.
                arr(ConstantTable2.ConstantHashValue(115)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375084), StringTable.GetString(1374931), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(60)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375030), StringTable.GetString(1374941), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' This caption key is also a title and footer key, and the fourth argument
                ' ConstantHashValue(3094) is the same in all five cases. It is the last statement
                ' of case 0.
                arr(ConstantTable2.ConstantHashValue(116)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1365776), StringTable.GetString(1387408), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))

            ' Case 1 follows case 0 except for these changes: the middle pair and last argument of
            ' the slot ConstantHashValue(18) button, the raw text key, an added button in slot
            ' ConstantHashValue(2), the last argument of the slot ConstantHashValue(15) button,
            ' and the LayoutGridB lookup. It also adds one extra key, carried as a title, a footer
            ' and a closing button.
            Case 1
                name = StringTable.GetString(1371637)
                pointer_col = ConstantTable2.ConstantHashValue(448)
                ReDim arr(pointer_col + ConstantTable2.ConstantHashValue(1) - 1)
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                item1 = StringTable.GetString(1371701)
                item4 = StringTable.GetString(1371770)
                item5 = StringTable.GetString(1370817)
                item6 = StringTable.GetString(1371022)
                list = item5 & StringTable.GetString(1369281) & item6 & StringTable.GetString(1369281) & item1
                arr(ConstantTable2.ConstantHashValue(1)) = cls.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), cls.BuildOptionList(list, ""), ConstantTable2.ConstantHashValue(116))
                arr(ConstantTable2.ConstantHashValue(164)) = cls.BuildCheckBox(StringTable.GetString(1369406), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(166)) = cls.BuildCheckBox(StringTable.GetString(1369562), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(295)) = cls.FormatPlain(StringTable.GetString(1368365))
                ' The same button as in case 0, but the middle numeric pair and the last argument
                ' are the ones unique to case 1.
                arr(ConstantTable2.ConstantHashValue(18)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1374965), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3152), ConstantTable2.ConstantHashValue(3153), "", ConstantTable2.ConstantHashValue(306))
                arr(ConstantTable2.ConstantHashValue(287)) = cls.FormatPlain(StringTable.GetString(1374941))
                arr(ConstantTable2.ConstantHashValue(296)) = cls.FormatPlain(StringTable.GetString(1374931))
                arr(ConstantTable2.ConstantHashValue(272)) = cls.FormatPlain(StringTable.GetString(1374918))
                arr(ConstantTable2.ConstantHashValue(25)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1375030), StringTable.GetString(1375093), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                arr(ConstantTable2.ConstantHashValue(24)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1375084), StringTable.GetString(1375077), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2227))
                arr(ConstantTable2.ConstantHashValue(273)) = cls.FormatPlain(StringTable.GetString(1372242))
                item1 = StringTable.GetString(1372309)
                item2 = StringTable.GetString(1372414)
                item3 = StringTable.GetString(1372791)
                item4 = StringTable.GetString(1372903)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4
                arr(ConstantTable2.ConstantHashValue(518)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(8)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1360583), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                arr(ConstantTable2.ConstantHashValue(13)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(14)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(17)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                arr(ConstantTable2.ConstantHashValue(519)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1366859), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                arr(ConstantTable2.ConstantHashValue(71)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                item1 = StringTable.GetString(1365040)
                item2 = StringTable.GetString(1365004)
                item3 = StringTable.GetString(1365073)
                item4 = StringTable.GetString(1365056)
                item5 = StringTable.GetString(1365183)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4 & StringTable.GetString(1369281) & item5
                arr(ConstantTable2.ConstantHashValue(152)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(398)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(520)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(521)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                arr(ConstantTable2.ConstantHashValue(522)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                arr(ConstantTable2.ConstantHashValue(297)) = cls.FormatPlain(StringTable.GetString(1365124))
                ' From this case on, the raw text uses a key shared by cases 1 to 4 instead of
                ' case 0's.
                arr(ConstantTable2.ConstantHashValue(282)) = cls.FormatRaw(StringTable.GetString(1390618))
                ' An added range button, absent from case 0. Here it uses the same range type as
                ' the slot ConstantHashValue(15) button below. Its fourth argument,
                ' ConstantHashValue(2759), is the same in every case that fills this slot, while
                ' the type, both text keys and the last argument change in each of cases 1 to 4.
                arr(ConstantTable2.ConstantHashValue(2)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(1390849), StringTable.GetString(1391108), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(1065))
                ' The same as case 0's button except for the last argument, which no other case
                ' uses.
                arr(ConstantTable2.ConstantHashValue(15)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(1365511), StringTable.GetString(1365605), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3154))
                cls.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(304)) = cls.FormatPlain(StringTable.GetString(1365688))
                arr(ConstantTable2.ConstantHashValue(3)) = cls.BuildLabelTextBasic(StringTable.GetString(1365645), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                arr(ConstantTable2.ConstantHashValue(30)) = cls.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                cls.BeginSection()
                arr(ConstantTable2.ConstantHashValue(28)) = cls.BuildSectionBreak()
                cls.ClearSection()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), arr, cls)
                arr(ConstantTable2.ConstantHashValue(11)) = cls.BuildLabelA()
                arr(ConstantTable2.ConstantHashValue(98)) = cls.BuildLabelC()
                arr(ConstantTable2.ConstantHashValue(471)) = cls.FormatDefault()
                arr(ConstantTable2.ConstantHashValue(27)) = cls.BuildLabelB()
                arr(ConstantTable2.ConstantHashValue(136)) = cls.TextHeadingC()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(448)) = cls.MakeTitle(StringTable.GetString(1365734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(65)) = cls.MakeTitle(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(180)) = cls.MakeTitle(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The extra title goes into slot ConstantHashValue(299). Cases 1 to 3 reuse its
                ' key for the footer in slot ConstantHashValue(750) and the closing button in slot
                ' ConstantHashValue(57), so all three must change together.
                arr(ConstantTable2.ConstantHashValue(299)) = cls.MakeTitle(StringTable.GetString(1391926), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(738)) = cls.MakeTitle(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(472)) = cls.MakeTitle(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(72)) = cls.MakeTitle(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(307)) = cls.FormatPlain(StringTable.GetString(1365907))
                arr(ConstantTable2.ConstantHashValue(48)) = cls.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1365902), StringTable.GetString(1366009), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Cases 1, 2 and 3 pass this same first lookup to LayoutGridB, distinct from the
                ' ones in cases 0 and 4.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3155), arr, cls, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                arr(ConstantTable2.ConstantHashValue(278)) = cls.TextHeadingE()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(41)) = cls.MakeFooter(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(42)) = cls.MakeFooter(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer partner of the extra title, placed so the footers keep the titles'
                ' order: the two leading keys, then the extra key, then the shared trailing keys.
                arr(ConstantTable2.ConstantHashValue(750)) = cls.MakeFooter(StringTable.GetString(1391926), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(737)) = cls.MakeFooter(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(474)) = cls.MakeFooter(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(657)) = cls.MakeFooter(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(121)) = cls.FormatPlain(StringTable.GetString(1364154))
                cls.SavePage()
                cls.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(85)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364119), StringTable.GetString(1364221), ConstantTable2.ConstantHashValue(3151), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(194)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364853), StringTable.GetString(1364946), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(55)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387576), StringTable.GetString(1387552), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(51)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387559), StringTable.GetString(1387543), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(563)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387525), StringTable.GetString(1387614), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(658)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387885), StringTable.GetString(1387141), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                cls.RestorePage()
                cls.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(115)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375084), StringTable.GetString(1374931), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(60)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375030), StringTable.GetString(1374941), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' The closing button for the extra key. Case 3 uses this same fourth argument,
                ' while case 2 passes a different one.
                arr(ConstantTable2.ConstantHashValue(57)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1391926), StringTable.GetString(1391567), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(116)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1365776), StringTable.GetString(1387408), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))

            ' Case 2 departs from case 1 in several ways. It uses a different first visibility
            ' argument and leaves out slots ConstantHashValue(295) and ConstantHashValue(18). It
            ' changes the last argument of the slot ConstantHashValue(24) button, the type, texts
            ' and last argument of the slot ConstantHashValue(2) button, and the second text and
            ' last argument of the slot ConstantHashValue(15) button. Its closing button in slot
            ' ConstantHashValue(57) takes a different fourth argument.
            Case 2
                name = StringTable.GetString(1371637)
                pointer_col = ConstantTable2.ConstantHashValue(448)
                ReDim arr(pointer_col + ConstantTable2.ConstantHashValue(1) - 1)
                ' Cases 2 and 3 share this first visibility argument, distinct from cases 0 and 1
                ' and from case 4.
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                item1 = StringTable.GetString(1371701)
                item4 = StringTable.GetString(1371770)
                item5 = StringTable.GetString(1370817)
                item6 = StringTable.GetString(1371022)
                list = item5 & StringTable.GetString(1369281) & item6 & StringTable.GetString(1369281) & item1
                arr(ConstantTable2.ConstantHashValue(1)) = cls.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), cls.BuildOptionList(list, ""), ConstantTable2.ConstantHashValue(116))
                arr(ConstantTable2.ConstantHashValue(164)) = cls.BuildCheckBox(StringTable.GetString(1369406), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(166)) = cls.BuildCheckBox(StringTable.GetString(1369562), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The plain text and typed button that cases 0 and 1 build after the checkboxes
                ' are skipped here, so the case moves straight to these plain-text entries.
                arr(ConstantTable2.ConstantHashValue(287)) = cls.FormatPlain(StringTable.GetString(1374941))
                arr(ConstantTable2.ConstantHashValue(296)) = cls.FormatPlain(StringTable.GetString(1374931))
                arr(ConstantTable2.ConstantHashValue(272)) = cls.FormatPlain(StringTable.GetString(1374918))
                arr(ConstantTable2.ConstantHashValue(25)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1375030), StringTable.GetString(1375093), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Cases 2 to 4 pass this last argument, replacing the one used by cases 0 and 1.
                arr(ConstantTable2.ConstantHashValue(24)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1375084), StringTable.GetString(1375077), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3156))
                arr(ConstantTable2.ConstantHashValue(273)) = cls.FormatPlain(StringTable.GetString(1372242))
                item1 = StringTable.GetString(1372309)
                item2 = StringTable.GetString(1372414)
                item3 = StringTable.GetString(1372791)
                item4 = StringTable.GetString(1372903)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4
                arr(ConstantTable2.ConstantHashValue(518)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(8)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1360583), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                arr(ConstantTable2.ConstantHashValue(13)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(14)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(17)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                arr(ConstantTable2.ConstantHashValue(519)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1366859), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                arr(ConstantTable2.ConstantHashValue(71)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                item1 = StringTable.GetString(1365040)
                item2 = StringTable.GetString(1365004)
                item3 = StringTable.GetString(1365073)
                item4 = StringTable.GetString(1365056)
                item5 = StringTable.GetString(1365183)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4 & StringTable.GetString(1369281) & item5
                arr(ConstantTable2.ConstantHashValue(152)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(398)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(520)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(521)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                arr(ConstantTable2.ConstantHashValue(522)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                arr(ConstantTable2.ConstantHashValue(297)) = cls.FormatPlain(StringTable.GetString(1365124))
                arr(ConstantTable2.ConstantHashValue(282)) = cls.FormatRaw(StringTable.GetString(1390618))
                ' Slot ConstantHashValue(2) here has a range type and both text keys that no other
                ' case uses, keeping the shared fourth argument.
                arr(ConstantTable2.ConstantHashValue(2)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1194), _RangeType), StringTable.GetString(1378794), StringTable.GetString(1383819), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3157))
                ' Case 4 uses the same second text key, and case 3 the same last argument. Cases
                ' 0, 1 and 3 use a different second key.
                arr(ConstantTable2.ConstantHashValue(15)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(1365511), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3158))
                cls.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(304)) = cls.FormatPlain(StringTable.GetString(1365688))
                arr(ConstantTable2.ConstantHashValue(3)) = cls.BuildLabelTextBasic(StringTable.GetString(1365645), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                arr(ConstantTable2.ConstantHashValue(30)) = cls.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                cls.BeginSection()
                arr(ConstantTable2.ConstantHashValue(28)) = cls.BuildSectionBreak()
                cls.ClearSection()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), arr, cls)
                arr(ConstantTable2.ConstantHashValue(11)) = cls.BuildLabelA()
                arr(ConstantTable2.ConstantHashValue(98)) = cls.BuildLabelC()
                arr(ConstantTable2.ConstantHashValue(471)) = cls.FormatDefault()
                arr(ConstantTable2.ConstantHashValue(27)) = cls.BuildLabelB()
                arr(ConstantTable2.ConstantHashValue(136)) = cls.TextHeadingC()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(448)) = cls.MakeTitle(StringTable.GetString(1365734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(65)) = cls.MakeTitle(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(180)) = cls.MakeTitle(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(299)) = cls.MakeTitle(StringTable.GetString(1391926), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(738)) = cls.MakeTitle(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(472)) = cls.MakeTitle(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(72)) = cls.MakeTitle(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(307)) = cls.FormatPlain(StringTable.GetString(1365907))
                arr(ConstantTable2.ConstantHashValue(48)) = cls.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1365902), StringTable.GetString(1366009), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The same LayoutGridB lookup as cases 1 and 3.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3155), arr, cls, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                arr(ConstantTable2.ConstantHashValue(278)) = cls.TextHeadingE()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(41)) = cls.MakeFooter(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(42)) = cls.MakeFooter(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(750)) = cls.MakeFooter(StringTable.GetString(1391926), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(737)) = cls.MakeFooter(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(474)) = cls.MakeFooter(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(657)) = cls.MakeFooter(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(121)) = cls.FormatPlain(StringTable.GetString(1364154))
                cls.SavePage()
                cls.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(85)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364119), StringTable.GetString(1364221), ConstantTable2.ConstantHashValue(3151), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(194)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364853), StringTable.GetString(1364946), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(55)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387576), StringTable.GetString(1387552), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(51)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387559), StringTable.GetString(1387543), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(563)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387525), StringTable.GetString(1387614), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(658)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387885), StringTable.GetString(1387141), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                cls.RestorePage()
                cls.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(115)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375084), StringTable.GetString(1374931), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(60)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375030), StringTable.GetString(1374941), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Of all the closing buttons, only this one's fourth argument differs from cases 1
                ' and 3.
                arr(ConstantTable2.ConstantHashValue(57)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1391926), StringTable.GetString(1391567), ConstantTable2.ConstantHashValue(3159), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(116)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1365776), StringTable.GetString(1387408), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))

            ' Case 3 matches case 2 except for three things. The slot ConstantHashValue(2) button
            ' is different. The slot ConstantHashValue(15) button uses a different second text
            ' key. The closing button in slot ConstantHashValue(57) takes the same fourth argument
            ' as case 1.
            Case 3
                name = StringTable.GetString(1371637)
                pointer_col = ConstantTable2.ConstantHashValue(448)
                ReDim arr(pointer_col + ConstantTable2.ConstantHashValue(1) - 1)
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                item1 = StringTable.GetString(1371701)
                item4 = StringTable.GetString(1371770)
                item5 = StringTable.GetString(1370817)
                item6 = StringTable.GetString(1371022)
                list = item5 & StringTable.GetString(1369281) & item6 & StringTable.GetString(1369281) & item1
                arr(ConstantTable2.ConstantHashValue(1)) = cls.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), cls.BuildOptionList(list, ""), ConstantTable2.ConstantHashValue(116))
                arr(ConstantTable2.ConstantHashValue(164)) = cls.BuildCheckBox(StringTable.GetString(1369406), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(166)) = cls.BuildCheckBox(StringTable.GetString(1369562), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(287)) = cls.FormatPlain(StringTable.GetString(1374941))
                arr(ConstantTable2.ConstantHashValue(296)) = cls.FormatPlain(StringTable.GetString(1374931))
                arr(ConstantTable2.ConstantHashValue(272)) = cls.FormatPlain(StringTable.GetString(1374918))
                arr(ConstantTable2.ConstantHashValue(25)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1375030), StringTable.GetString(1375093), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                arr(ConstantTable2.ConstantHashValue(24)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1375084), StringTable.GetString(1375077), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3156))
                arr(ConstantTable2.ConstantHashValue(273)) = cls.FormatPlain(StringTable.GetString(1372242))
                item1 = StringTable.GetString(1372309)
                item2 = StringTable.GetString(1372414)
                item3 = StringTable.GetString(1372791)
                item4 = StringTable.GetString(1372903)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4
                arr(ConstantTable2.ConstantHashValue(518)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(8)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1360583), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                arr(ConstantTable2.ConstantHashValue(13)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(14)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(17)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                arr(ConstantTable2.ConstantHashValue(519)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1366859), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                arr(ConstantTable2.ConstantHashValue(71)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                item1 = StringTable.GetString(1365040)
                item2 = StringTable.GetString(1365004)
                item3 = StringTable.GetString(1365073)
                item4 = StringTable.GetString(1365056)
                item5 = StringTable.GetString(1365183)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4 & StringTable.GetString(1369281) & item5
                arr(ConstantTable2.ConstantHashValue(152)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(398)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(520)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(521)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                arr(ConstantTable2.ConstantHashValue(522)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                arr(ConstantTable2.ConstantHashValue(297)) = cls.FormatPlain(StringTable.GetString(1365124))
                arr(ConstantTable2.ConstantHashValue(282)) = cls.FormatRaw(StringTable.GetString(1390618))
                ' The range type, caption key and last argument are unique to case 3. The second
                ' text key is the same as case 1's.
                arr(ConstantTable2.ConstantHashValue(2)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(967), _RangeType), StringTable.GetString(1382238), StringTable.GetString(1391108), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3160))
                ' Case 1's second text key combined with case 2's last argument.
                arr(ConstantTable2.ConstantHashValue(15)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(1365511), StringTable.GetString(1365605), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(3158))
                cls.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(304)) = cls.FormatPlain(StringTable.GetString(1365688))
                arr(ConstantTable2.ConstantHashValue(3)) = cls.BuildLabelTextBasic(StringTable.GetString(1365645), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                arr(ConstantTable2.ConstantHashValue(30)) = cls.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                cls.BeginSection()
                arr(ConstantTable2.ConstantHashValue(28)) = cls.BuildSectionBreak()
                cls.ClearSection()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), arr, cls)
                arr(ConstantTable2.ConstantHashValue(11)) = cls.BuildLabelA()
                arr(ConstantTable2.ConstantHashValue(98)) = cls.BuildLabelC()
                arr(ConstantTable2.ConstantHashValue(471)) = cls.FormatDefault()
                arr(ConstantTable2.ConstantHashValue(27)) = cls.BuildLabelB()
                arr(ConstantTable2.ConstantHashValue(136)) = cls.TextHeadingC()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(448)) = cls.MakeTitle(StringTable.GetString(1365734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(65)) = cls.MakeTitle(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(180)) = cls.MakeTitle(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(299)) = cls.MakeTitle(StringTable.GetString(1391926), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(738)) = cls.MakeTitle(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(472)) = cls.MakeTitle(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(72)) = cls.MakeTitle(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(307)) = cls.FormatPlain(StringTable.GetString(1365907))
                arr(ConstantTable2.ConstantHashValue(48)) = cls.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1365902), StringTable.GetString(1366009), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3155), arr, cls, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                arr(ConstantTable2.ConstantHashValue(278)) = cls.TextHeadingE()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(41)) = cls.MakeFooter(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(42)) = cls.MakeFooter(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(750)) = cls.MakeFooter(StringTable.GetString(1391926), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(737)) = cls.MakeFooter(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(474)) = cls.MakeFooter(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(657)) = cls.MakeFooter(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(121)) = cls.FormatPlain(StringTable.GetString(1364154))
                cls.SavePage()
                cls.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(85)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364119), StringTable.GetString(1364221), ConstantTable2.ConstantHashValue(3151), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(194)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364853), StringTable.GetString(1364946), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(55)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387576), StringTable.GetString(1387552), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(51)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387559), StringTable.GetString(1387543), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(563)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387525), StringTable.GetString(1387614), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(658)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387885), StringTable.GetString(1387141), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                cls.RestorePage()
                cls.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(115)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375084), StringTable.GetString(1374931), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(60)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375030), StringTable.GetString(1374941), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' This fourth argument is the one case 1 uses, not case 2's.
                arr(ConstantTable2.ConstantHashValue(57)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1391926), StringTable.GetString(1391567), ConstantTable2.ConstantHashValue(3093), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(116)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1365776), StringTable.GetString(1387408), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))

            ' Case 4 starts from case 2 and replaces the single extra key of cases 1 to 3 with two
            ' new keys, each carried as a title, a footer and a closing button. It also adds a
            ' range button in slot ConstantHashValue(12). It has its own first visibility
            ' argument, LayoutGridB lookup and slot ConstantHashValue(2) button, and it changes
            ' the last argument of the slot ConstantHashValue(15) button.
            Case 4
                name = StringTable.GetString(1371637)
                pointer_col = ConstantTable2.ConstantHashValue(448)
                ReDim arr(pointer_col + ConstantTable2.ConstantHashValue(1) - 1)
                ' A first visibility argument used by no other case.
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                item1 = StringTable.GetString(1371701)
                item4 = StringTable.GetString(1371770)
                item5 = StringTable.GetString(1370817)
                item6 = StringTable.GetString(1371022)
                list = item5 & StringTable.GetString(1369281) & item6 & StringTable.GetString(1369281) & item1
                arr(ConstantTable2.ConstantHashValue(1)) = cls.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3078), ConstantTable2.ConstantHashValue(1094), cls.BuildOptionList(list, ""), ConstantTable2.ConstantHashValue(116))
                arr(ConstantTable2.ConstantHashValue(164)) = cls.BuildCheckBox(StringTable.GetString(1369406), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(166)) = cls.BuildCheckBox(StringTable.GetString(1369562), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                arr(ConstantTable2.ConstantHashValue(287)) = cls.FormatPlain(StringTable.GetString(1374941))
                arr(ConstantTable2.ConstantHashValue(296)) = cls.FormatPlain(StringTable.GetString(1374931))
                arr(ConstantTable2.ConstantHashValue(272)) = cls.FormatPlain(StringTable.GetString(1374918))
                arr(ConstantTable2.ConstantHashValue(25)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(1375030), StringTable.GetString(1375093), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                arr(ConstantTable2.ConstantHashValue(24)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(1375084), StringTable.GetString(1375077), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(3156))
                arr(ConstantTable2.ConstantHashValue(273)) = cls.FormatPlain(StringTable.GetString(1372242))
                item1 = StringTable.GetString(1372309)
                item2 = StringTable.GetString(1372414)
                item3 = StringTable.GetString(1372791)
                item4 = StringTable.GetString(1372903)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4
                arr(ConstantTable2.ConstantHashValue(518)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(8)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1360583), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                arr(ConstantTable2.ConstantHashValue(13)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(14)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(17)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                arr(ConstantTable2.ConstantHashValue(519)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(1366859), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                arr(ConstantTable2.ConstantHashValue(71)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                item1 = StringTable.GetString(1365040)
                item2 = StringTable.GetString(1365004)
                item3 = StringTable.GetString(1365073)
                item4 = StringTable.GetString(1365056)
                item5 = StringTable.GetString(1365183)
                list = item1 & StringTable.GetString(1369281) & item2 & StringTable.GetString(1369281) & item3 & StringTable.GetString(1369281) & item4 & StringTable.GetString(1369281) & item5
                arr(ConstantTable2.ConstantHashValue(152)) = cls.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(1373064), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), list, ConstantTable2.ConstantHashValue(264))
                arr(ConstantTable2.ConstantHashValue(398)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366745), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                arr(ConstantTable2.ConstantHashValue(520)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(1366827), StringTable.GetString(1366766), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                arr(ConstantTable2.ConstantHashValue(521)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(1366797), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                arr(ConstantTable2.ConstantHashValue(522)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(1366967), StringTable.GetString(1366935), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                arr(ConstantTable2.ConstantHashValue(297)) = cls.FormatPlain(StringTable.GetString(1365124))
                arr(ConstantTable2.ConstantHashValue(282)) = cls.FormatRaw(StringTable.GetString(1390618))
                ' Slot ConstantHashValue(2) with a type and text keys of its own, keeping the
                ' fourth argument ConstantHashValue(2759) shared with cases 1 to 3.
                arr(ConstantTable2.ConstantHashValue(2)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(164), _RangeType), StringTable.GetString(1407863), StringTable.GetString(1407818), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(3161))
                ' Only case 4 fills slot ConstantHashValue(12). In the other cases that slot stays
                ' Nothing unless a layout helper writes it.
                arr(ConstantTable2.ConstantHashValue(12)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(98), _RangeType), StringTable.GetString(1407930), StringTable.GetString(1407901), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(3162))
                ' The second text key is the same as case 2's, and the last argument is unique to
                ' case 4.
                arr(ConstantTable2.ConstantHashValue(15)) = cls.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(1365511), StringTable.GetString(1366871), ConstantTable2.ConstantHashValue(1197), ConstantTable2.ConstantHashValue(1073))
                cls.SetPadding(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(304)) = cls.FormatPlain(StringTable.GetString(1365688))
                arr(ConstantTable2.ConstantHashValue(3)) = cls.BuildLabelTextBasic(StringTable.GetString(1365645), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                arr(ConstantTable2.ConstantHashValue(30)) = cls.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                cls.BeginSection()
                arr(ConstantTable2.ConstantHashValue(28)) = cls.BuildSectionBreak()
                cls.ClearSection()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), arr, cls)
                arr(ConstantTable2.ConstantHashValue(11)) = cls.BuildLabelA()
                arr(ConstantTable2.ConstantHashValue(98)) = cls.BuildLabelC()
                arr(ConstantTable2.ConstantHashValue(471)) = cls.FormatDefault()
                arr(ConstantTable2.ConstantHashValue(27)) = cls.BuildLabelB()
                arr(ConstantTable2.ConstantHashValue(136)) = cls.TextHeadingC()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(448)) = cls.MakeTitle(StringTable.GetString(1365734), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(65)) = cls.MakeTitle(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(180)) = cls.MakeTitle(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(299) takes a different key here than in cases 1 to 3. The
                ' next title uses slot ConstantHashValue(120), which no other case fills, for the
                ' second new key.
                arr(ConstantTable2.ConstantHashValue(299)) = cls.MakeTitle(StringTable.GetString(1381320), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(120)) = cls.MakeTitle(StringTable.GetString(1403960), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(738)) = cls.MakeTitle(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(472)) = cls.MakeTitle(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(72)) = cls.MakeTitle(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(307)) = cls.FormatPlain(StringTable.GetString(1365907))
                arr(ConstantTable2.ConstantHashValue(48)) = cls.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(1365902), StringTable.GetString(1366009), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' A LayoutGridB lookup used by no other case.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(3163), arr, cls, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                cls.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                arr(ConstantTable2.ConstantHashValue(278)) = cls.TextHeadingE()
                cls.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                arr(ConstantTable2.ConstantHashValue(41)) = cls.MakeFooter(StringTable.GetString(1375030), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(42)) = cls.MakeFooter(StringTable.GetString(1375084), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The two extra footers follow the titles' order. Slot ConstantHashValue(750)
                ' takes the first new key, as in cases 1 to 3. Slot ConstantHashValue(43) takes
                ' the second; that lookup is also the fourth argument of the slot
                ' ConstantHashValue(24) range button.
                arr(ConstantTable2.ConstantHashValue(750)) = cls.MakeFooter(StringTable.GetString(1381320), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(43)) = cls.MakeFooter(StringTable.GetString(1403960), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(737)) = cls.MakeFooter(StringTable.GetString(1365776), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(474)) = cls.MakeFooter(StringTable.GetString(1365884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(657)) = cls.MakeFooter(StringTable.GetString(1365835), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                arr(ConstantTable2.ConstantHashValue(121)) = cls.FormatPlain(StringTable.GetString(1364154))
                cls.SavePage()
                cls.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(85)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364119), StringTable.GetString(1364221), ConstantTable2.ConstantHashValue(3151), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(194)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1364853), StringTable.GetString(1364946), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(55)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387576), StringTable.GetString(1387552), ConstantTable2.ConstantHashValue(558), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(51)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387559), StringTable.GetString(1387543), ConstantTable2.ConstantHashValue(561), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(563)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387525), StringTable.GetString(1387614), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(658)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1387885), StringTable.GetString(1387141), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                cls.RestorePage()
                cls.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                arr(ConstantTable2.ConstantHashValue(115)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375084), StringTable.GetString(1374931), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(60)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1375030), StringTable.GetString(1374941), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Two closing buttons for the new keys. Slot ConstantHashValue(57), reused from
                ' cases 1 to 3, gets new texts and a new fourth argument. Slot
                ' ConstantHashValue(56) is filled only in this case.
                arr(ConstantTable2.ConstantHashValue(57)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1381320), StringTable.GetString(1403296), ConstantTable2.ConstantHashValue(3164), ConstantTable2.ConstantHashValue(223))
                arr(ConstantTable2.ConstantHashValue(56)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1403960), StringTable.GetString(1403264), ConstantTable2.ConstantHashValue(3165), ConstantTable2.ConstantHashValue(223))
                ' The shared final button ends this case as it ends the other four. After End
                ' Select the Sub returns with name, pointer_col, arr and cls as this case left
                ' them.
                arr(ConstantTable2.ConstantHashValue(116)) = cls.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(1365776), StringTable.GetString(1387408), ConstantTable2.ConstantHashValue(3094), ConstantTable2.ConstantHashValue(223))

        End Select

    End Sub

End Module
