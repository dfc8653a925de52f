''' <summary>
''' Builds the list of string entries that describes one panel layout, chosen by procedure id. The
''' caller passes the id and gets back a window title, an upper bound, a freshly sized string array
''' and an updated PanelState. BuildMenuItems subtracts a table base from the id and branches on the
''' offset. Each branch resizes the array, then calls PanelState builders in a fixed order and
''' stores each returned string at a slot whose index comes from ConstantTable2. Between builder
''' calls the branch moves the panel position, changes margins and saves or restores pages, so call
''' order inside a branch shapes the result. The last two branches order their steps through an
''' XOR-driven state loop instead of straight-line code.
''' </summary>
Friend Module MenuBuilder
    ''' <summary>
    ''' procedureId is ByRef but is only read, through its copy in selected. windowTitle, upperBound
    ''' and items are outputs: a matching branch overwrites all three. panel is changed only through
    ''' its own methods, so its state after the call depends on every builder, move, margin and page
    ''' call made along the way. When the offset matches no branch, the Sub returns without touching
    ''' any argument, and the caller keeps whatever array and title it passed in. A caller that
    ''' needs a fresh array must therefore check the id first.
    ''' </summary>
    Public Sub BuildMenuItems(ByRef procedureId As Integer, ByRef windowTitle As String, ByRef upperBound As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        Dim titlePart1 As String, titlePart2 As String, titlePart3 As String
        Dim note1 As String, note2 As String, note3 As String, note4 As String, note5 As String, note6 As String
        Dim gridStyle As PanelLayoutHelper.StyleMetrics
        Dim marginA As Integer, marginB As Integer, marginC As Integer
        Dim columnWidth As Integer, columnOffset As Integer, columnStart As Integer, columnLeft As Integer
        Dim caption1 As String, caption2 As String, caption3 As String, caption4 As String, caption5 As String
        Dim helpText As String
        Dim metrics As PanelLayoutHelper.LayoutMetrics
        Dim styleMetrics As PanelLayoutHelper.StyleMetrics
        ' The id is copied into a local before the Select. The Select then subtracts the table
        ' base from this copy, and the ByRef argument is never written. Later code in the branches
        ' does not read procedureId again, so changing the caller's variable during the call would
        ' have no effect here.
        Dim selected As Integer = procedureId
        Dim leftMargin As Integer
        Dim tooltip As String, joined As String, combined As String

        ' The branch index is the id minus the table entry at 657. An id equal to that base runs
        ' Case 0, and the base plus three runs Case 3. There is no Case 6, so that offset falls
        ' through like any offset outside 0 to 9. Every branch is chosen only by this difference,
        ' so moving the base entry in ConstantTable2 shifts every id mapping at once. No
        ' id-to-branch mapping lives anywhere else in this Sub, so adding a screen means adding a
        ' Case label here.
        Select Case selected - ConstantTable2.ConstantHashValue(657)
            Case 0
                ' Every branch, including the two state-loop branches, assigns this same string id
                ' as the window title. Changing the title for one screen therefore means replacing
                ' the id in that branch only. The caller cannot tell branches apart by title
                ' alone. Code that needs to know which layout was built has to keep procedureId
                ' for that.
                windowTitle = StringTable.GetString(1908724)
                ' The value stored in upperBound is also the index where FormatDefault is written
                ' later in this branch. Cases 0 and 8 keep that pairing with their own entries,
                ' and Case 9 pairs the entry at 773 with its own FormatDefault slot. Changing one
                ' without the other leaves the default entry off its expected slot, or outside the
                ' array once the ReDim below uses the new bound.
                upperBound = ConstantTable2.ConstantHashValue(274)
                ' ReDim without Preserve throws away anything the caller had in items, so every
                ' slot this branch does not assign ends as Nothing. The upper index is upperBound
                ' plus the entry at index 1, minus one. Every later items(...) write in the branch
                ' must stay inside that range, or it throws IndexOutOfRangeException. A new entry
                ' added below needs an index that fits this bound, or the bound must grow with it.
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' Cases 0 and 7 open with SetPageVisibility. Cases 1 to 5 and branch 194 of Case 8
                ' call BeginPage instead, with an extra zero-valued argument. The last argument is
                ' a Boolean made by comparing a table entry with zero rather than a literal, so
                ' its truth follows ConstantTable2. The second argument is the table entry at 160
                ' in every opening call of every branch.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Every branch fills the slot at index 1 with a header cell, so that slot is the
                ' one entry all layouts share. FormatText runs first, and its result is passed in
                ' as the cell text, with an empty second argument. Cases 0, 4 and 5 use
                ' FormatCell, while the others use FormatCellWithValue or FormatCellRange with
                ' extra numeric arguments.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCell(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4249), panel.FormatText(StringTable.GetString(1906737), ""))
                ' From here the branch alternates a FormatPlain label entry with the control it
                ' heads. Each label gets its own slot, separate from the control's slot. Deleting
                ' a control without its label, or the reverse, leaves an orphan entry in the array
                ' rather than raising an error. The same pattern repeats through the first half of
                ' Cases 1 to 7 as well.
                items(ConstantTable2.ConstantHashValue(296)) = panel.FormatPlain(StringTable.GetString(1907075))
                ' The integer from the table is turned into a _ButtonType with CType. An
                ' integer-to-enum conversion in VB does not check that the value names a member,
                ' so a changed table entry passes through unvalidated. An empty string goes in the
                ' label-like position. The last argument is a separate table entry that differs
                ' between branches.
                items(ConstantTable2.ConstantHashValue(298)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1907177), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4323), ConstantTable2.ConstantHashValue(3986), "", ConstantTable2.ConstantHashValue(265))
                items(ConstantTable2.ConstantHashValue(395)) = panel.FormatPlain(StringTable.GetString(1907174))
                ' This range button and the next two share the same second string id and the same
                ' fourth table entry, and differ only in label, range type and final entry. The
                ' last call of the set switches both strings and the fourth entry. Grouping them
                ' this way means a shared caption change touches one string id.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(85), PASS_2025.Enums._RangeType), StringTable.GetString(1907249), StringTable.GetString(1907202), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(3980))
                items(ConstantTable2.ConstantHashValue(278)) = panel.FormatPlain(StringTable.GetString(1907205))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(85), PASS_2025.Enums._RangeType), StringTable.GetString(1907270), StringTable.GetString(1907202), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(3981))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(1907482))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(56), PASS_2025.Enums._RangeType), StringTable.GetString(1931466), StringTable.GetString(1907202), ConstantTable2.ConstantHashValue(3559), ConstantTable2.ConstantHashValue(3985))
                items(ConstantTable2.ConstantHashValue(293)) = panel.FormatPlain(StringTable.GetString(1931799))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(57), PASS_2025.Enums._RangeType), StringTable.GetString(1931917), StringTable.GetString(1932009), ConstantTable2.ConstantHashValue(3562), ConstantTable2.ConstantHashValue(3983))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(1932170))
                ' The fourth argument here is the same table entry this branch assigned to
                ' upperBound. Editing entry 274 in ConstantTable2 therefore changes this button
                ' and the array size together, and it moves the FormatDefault slot as well.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(116), PASS_2025.Enums._RangeType), StringTable.GetString(1932287), StringTable.GetString(1944849), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3984))
                ' MoveTo shifts the panel position before the label, text and separator block. The
                ' builders that follow are called after this move, and later MoveTo calls in the
                ' branch shift it again. Reordering this call relative to the block therefore
                ' changes which position those entries are built at.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(1944979))
                ' The same BuildLabelTextBasic call, with the same string id and the same two
                ' table arguments, appears at slot 3 in every branch. That makes this entry common
                ' to all layouts, so a change to it affects every screen built here.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The argument passed to BuildLabelForIndex is the same table entry used a few
                ' calls below as the slot of the separator. Cases 0 to 7 use entry 16 for both.
                ' Cases 8 and 9 use entry 109 for both. Changing one without the other points the
                ' label at a different slot than the separator it sits beside.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' BeginGroup and EndGroup bracket only the separator call, in every branch. Keep
                ' them paired. If something is inserted between them, it is built while the group
                ' is open, and an EndGroup that is lost leaves the group open for every builder
                ' that follows.
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' Only Case 0 calls LayoutDefault, and it does so halfway through filling the
                ' array. At that point only the entries written above hold values. Slots filled
                ' after this call, such as the labels and titles below, are still Nothing when the
                ' helper sees the array. Moving the call changes which entries it can read or
                ' overwrite.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(15), items, panel)
                ' BuildLabelA, BuildLabelC, FormatDefault, BuildLabelB and TextHeadingC appear as
                ' a block in every branch. Their slot indices change between branches, except that
                ' FormatDefault's slot always equals the value given to upperBound.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(274)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' The margins are set just before the title entries, and MakeTitle is called only
                ' after this. Case 0 resets the same margins again before its footers, so titles
                ' and footers share the table entries at 472 and 206.
                panel.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
                ' Each MakeTitle call passes the same six numeric arguments, and only the string
                ' id and the target slot vary. The fourth argument is the table entry at 211. The
                ' MakeFooter calls below use entry 219 in that position instead, which is the only
                ' numeric difference between a title and its footer.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1945047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1945146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetString(1945201), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Every straight-line branch ends its title section with this FormatPlain entry
                ' and the BuildSpacedButtonSimple at slot 48, with identical arguments. Cases 8
                ' and 9 use BuildFullButtonHeight at the same slot instead. Code that reads slot
                ' 48 should not assume one builder.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel gets the array after titles and the spaced button are in place, but
                ' before footers and column buttons exist. Its last argument here is entry 158,
                ' while Cases 1 to 7 pass entry 85. The first argument differs in every branch, so
                ' copying a branch means updating that entry.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4247), items, panel, ConstantTable2.ConstantHashValue(158))
                ' A second MoveTo repositions the panel between the layout call and the
                ' TextHeadingE entry. The footer and column sections below are built from the
                ' position set here and by the margin calls that follow, so this move has to stay
                ' ahead of them.
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))
                ' Every branch, including both state loops, stores TextHeadingE at slot 64. The
                ' call takes no arguments, so its result depends only on the panel state built up
                ' so far.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
                ' The footers repeat the title strings in slot order, except that the middle
                ' footer here uses a different string id than the middle title. A maintainer
                ' renaming a title should check whether its footer is meant to keep the matching
                ' text.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1945047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetString(1938006), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetString(1945201), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                ' SavePage comes before the first column of buttons. RestorePage and LayoutColumns
                ' come after that column and before the second one. This is the shape every
                ' straight-line branch follows for its button columns. Splitting it apart changes
                ' the panel state the second column starts from.
                panel.SavePage()
                ' These margins apply only to the first column. For the second column, the
                ' LayoutColumns call below passes its own three table entries.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                ' All the column buttons use the same CType button type, entry 7, and the same
                ' last argument, entry 223. Only the two string ids, the fourth entry and the slot
                ' differ. Case 8 swaps entry 223 for entry 342 on its buttons.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1938171), StringTable.GetString(1938156), ConstantTable2.ConstantHashValue(4324), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1932287), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1938129), StringTable.GetString(1938237), ConstantTable2.ConstantHashValue(4248), ConstantTable2.ConstantHashValue(223))
                ' RestorePage must come before LayoutColumns and before the second set of buttons.
                ' If either call is dropped, the second column is built from the state left after
                ' the first column instead.
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(309))
                ' The second column repeats the first column's call shape. Its slots are separate
                ' from the first column's slots.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1945201), StringTable.GetString(1960963), ConstantTable2.ConstantHashValue(4325), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1960967), StringTable.GetString(1952353), ConstantTable2.ConstantHashValue(4326), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1952334), StringTable.GetString(1952442), ConstantTable2.ConstantHashValue(4327), ConstantTable2.ConstantHashValue(223))
            Case 1
                ' Cases 1 to 4 follow one template: opening call, header, two text lines, a run of
                ' labelled range and tool buttons, a shared label block, seven titles, seven
                ' footers, and two button columns of seven each. The later cases are described by
                ' how they differ from this one.
                windowTitle = StringTable.GetString(1908724)
                ' From here through Case 7, and in branch 194 of Case 8, the bound comes from
                ' entry 158. FormatDefault's slot is entry 158 in each of those branches too.
                upperBound = ConstantTable2.ConstantHashValue(158)
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' BeginPage takes four arguments. The first one is what separates most of these
                ' branches: entry 659 here, 316 in Cases 2 and 3, 158 in Case 4 and 306 in Case 5.
                ' The third argument is entry 0 in every BeginPage call.
                panel.BeginPage(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Compared with FormatCell, FormatCellWithValue takes one more trailing table
                ' argument, entry 191 here. The same entry is used later as the slot of the second
                ' tool button, so editing it in ConstantTable2 moves both.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4328), panel.FormatText(StringTable.GetString(1956382), ""), ConstantTable2.ConstantHashValue(191))
                ' The two BuildTextLine calls differ only in string id and in the third argument,
                ' entry 161 against entry 68. Every other argument is the same. Cases 8 and 9 keep
                ' this pair, and Case 8 changes the second argument to entry 451.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(1955013), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(1975197), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(1975170))
                ' This typed button is the only one in the straight-line branches whose label-like
                ' argument is a real string id rather than an empty string. Its last argument,
                ' entry 271, is also unique to this call.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1980883), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4329), ConstantTable2.ConstantHashValue(3992), StringTable.GetString(1980989), ConstantTable2.ConstantHashValue(271))
                ' This second typed button has the same arguments in Cases 1 to 4. Case 5 drops
                ' it, and Case 9 places a similar one with different table entries at slot 114.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1979296), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1969360))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(1969444))
                ' This pair of range buttons at slots 25 and 24 recurs in Cases 1 to 5, in Case 7
                ' and in both state loops. The only change is the second string of the slot-24
                ' button in Cases 2 and 3.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(1967433), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(1967906))
                ' FormatRaw is used here instead of FormatPlain. The straight-line branches use
                ' FormatRaw for the entries that head a tool or range group, and FormatPlain
                ' elsewhere.
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(1966196))
                ' The tool button type comes from entry 8, converted with CType and not range
                ' checked. The call takes no other arguments, so both tool buttons in this branch
                ' produce the same string, because the panel is in the same state for both calls.
                items(ConstantTable2.ConstantHashValue(10)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1966168), StringTable.GetString(1993129), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(61))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1993119), StringTable.GetString(1993210), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(1993215))
                ' BuildRangeButtonIndexed adds a third string and a trailing table argument to the
                ' usual range button call. Cases 1 to 5 use the same two indexed calls with
                ' identical arguments at slots 236 and 80.
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), PASS_2025.Enums._RangeType), StringTable.GetString(1993185), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1370), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), PASS_2025.Enums._RangeType), StringTable.GetString(1983997), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416), StringTable.GetString(1983943), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(19)) = panel.FormatRaw(StringTable.GetString(1983095))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), PASS_2025.Enums._RangeType), StringTable.GetString(1983046), StringTable.GetString(1986922), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2577))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2006838))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(2006910), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1097))
                ' This typed button reuses the label of the range button above it. It is the only
                ' typed button here whose third argument is entry 1 rather than entry 0.
                items(ConstantTable2.ConstantHashValue(135)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2006910), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(868), ConstantTable2.ConstantHashValue(4330), "", ConstantTable2.ConstantHashValue(420))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(2006853), StringTable.GetString(2026300), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2695))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), PASS_2025.Enums._RangeType), StringTable.GetString(2026302), StringTable.GetString(2026246), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3788))
                ' Cases 1 to 5 use the same MoveTo arguments at this point. Case 0 uses entry 245
                ' as the first argument, and Case 7 uses entry 303.
                panel.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(1944979))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' Compared with Case 0, label A and label C move to slots 208 and 209, and
                ' TextHeadingC moves to slot 105, while label B stays at slot 27.
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                ' Seven titles are built with the same numeric arguments. Their string ids match
                ' the seven footers below one for one.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(2024550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(2024602), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel's first argument is different for every branch. The last argument
                ' here, entry 85, is the same entry the next MoveTo uses as its second coordinate.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4331), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' This branch calls SavePage twice, here and before the columns, but RestorePage
                ' only once. The page restored before the second column is therefore the one from
                ' the later call, not this one.
                panel.SavePage()
                ' The footer margins use entry 89 and then entry 206. The first column reuses
                ' entry 89 with a different second entry, so changing entry 89 moves both
                ' sections.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
                ' The footers follow the title string ids in the same order, but in their own
                ' slots. Slots 41, 21, 111, 118, 108, 45 and 114 are used here, so titles and
                ' footers never overwrite each other.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2024550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(2024602), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 121 holds the FormatPlain entry that closes the footer section in every
                ' straight-line branch, and Case 9 fills it the same way.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                panel.SavePage()
                ' The first column's margins reuse entry 89. The LayoutColumns call below passes
                ' entries 89 and 149 again, so the second column's width and margin follow the
                ' same table entries as this one.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(149))
                ' The seven first-column buttons use the shared button type and last argument.
                ' Each has its own fourth entry, and slots 117 and 11 are common to every branch
                ' from Case 1 on.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024550), StringTable.GetString(2030890), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024602), StringTable.GetString(2030854), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                ' RestorePage goes back to the page from the most recent SavePage, the one just
                ' before the first column, before the second column is laid out.
                panel.RestorePage()
                ' The third argument, entry 149, is the same as the second margin set for the
                ' first column, and the second argument is the left margin. A hypothetical left
                ' margin of 40 would be used both as the column inset and by SetMargins.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(149))
                ' The seven second-column buttons carry fourth entries 1402, 850, 1401, 851, 3968,
                ' 1102 and 859. Cases 2 to 4 reuse this column unchanged.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029625), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(1402), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029579), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029583), StringTable.GetString(2029664), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029639), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2019896), StringTable.GetString(2019889), ConstantTable2.ConstantHashValue(3968), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024556), StringTable.GetString(2019874), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024169), StringTable.GetString(2019950), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            Case 2
                ' Case 2 copies Case 1, with these changes: its own header text and typed-button
                ' label, an extra range button at slot 15, a range button at slot 12, different
                ' fourth and fifth title texts, a wider-table first-column margin (entry 339), and
                ' an extra first-column button at slot 238.
                windowTitle = StringTable.GetString(1908724)
                upperBound = ConstantTable2.ConstantHashValue(158)
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' The first BeginPage argument is entry 316, the same as in Case 3. Cases 2 and 3
                ' differ only in the entries that follow.
                panel.BeginPage(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4328), panel.FormatText(StringTable.GetString(2019911), ""), ConstantTable2.ConstantHashValue(191))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(1955013), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(1975197), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(1975170))
                ' The typed button's label and trailing entries differ from Case 1. The label-like
                ' argument is back to an empty string here.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2042511), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4198), ConstantTable2.ConstantHashValue(4332), "", ConstantTable2.ConstantHashValue(116))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1979296), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1969360))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(1969444))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(2040922), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(1967906))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(1966196))
                items(ConstantTable2.ConstantHashValue(10)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1966168), StringTable.GetString(1993129), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(61))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1993119), StringTable.GetString(1993210), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                ' This range button is new in Case 2. It has the same range type, second string
                ' and trailing entries as the one at slot 113. Only the label string and the slot
                ' differ.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), PASS_2025.Enums._RangeType), StringTable.GetString(2047555), StringTable.GetString(1986922), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2577))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(1993215))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), PASS_2025.Enums._RangeType), StringTable.GetString(1993185), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1370), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), PASS_2025.Enums._RangeType), StringTable.GetString(1983997), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416), StringTable.GetString(1983943), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(19)) = panel.FormatRaw(StringTable.GetString(1983095))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), PASS_2025.Enums._RangeType), StringTable.GetString(1983046), StringTable.GetString(1986922), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2577))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2006838))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                ' Case 2 adds this range button at slot 12, with range type entry 84. Case 1
                ' leaves slot 12 empty.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(84), PASS_2025.Enums._RangeType), StringTable.GetString(2047860), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(1118))
                ' Unlike Case 1, the last argument here is entry 4333 rather than entry 1097.
                ' Everything else in the call matches.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(2006910), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(4333))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(2006853), StringTable.GetString(2026300), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2695))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), PASS_2025.Enums._RangeType), StringTable.GetString(2026302), StringTable.GetString(2026246), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3788))
                panel.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(1944979))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(2044197), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(2044632), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Entry 4334 is this branch's LayoutPanel key. The MoveTo that follows uses the
                ' same second coordinate as Case 1.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4334), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2044197), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(2044632), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                panel.SavePage()
                ' The first column's second margin is entry 339 here, yet LayoutColumns below
                ' still passes entry 149. Unlike Case 1, the two columns therefore take their
                ' right-hand values from different table entries.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(339))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' This extra button fills slot 238, which Case 1 leaves empty. That makes the
                ' first column one button longer than in Case 1.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2044873), StringTable.GetString(2044868), ConstantTable2.ConstantHashValue(1121), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2034743), StringTable.GetString(2030890), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2044632), StringTable.GetString(2030854), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' The LayoutColumns arguments match Case 1 exactly, so the second column's
                ' geometry comes from the same table entries even though the first column changed.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029625), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(1402), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029579), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029583), StringTable.GetString(2029664), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029639), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2019896), StringTable.GetString(2019889), ConstantTable2.ConstantHashValue(3968), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024556), StringTable.GetString(2019874), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024169), StringTable.GetString(2019950), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            Case 3
                ' Case 3 follows Case 2, with these changes: typed-button trailing entries, the
                ' labels and last entries of the slot-12 and slot-17 range buttons, the fourth
                ' title text, the last footer text and the extra first-column button texts.
                windowTitle = StringTable.GetString(1908724)
                upperBound = ConstantTable2.ConstantHashValue(158)
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                panel.BeginPage(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4328), panel.FormatText(StringTable.GetString(2019911), ""), ConstantTable2.ConstantHashValue(191))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(1955013), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(1975197), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(1975170))
                ' The fourth, fifth and last arguments are entries 3087, 4335 and 85. That sets
                ' this typed button apart from the Case 2 version while keeping the same label.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2042511), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3087), ConstantTable2.ConstantHashValue(4335), "", ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1979296), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1969360))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(1969444))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(2040922), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(1967906))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(1966196))
                items(ConstantTable2.ConstantHashValue(10)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1966168), StringTable.GetString(1993129), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(61))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1993119), StringTable.GetString(1993210), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), PASS_2025.Enums._RangeType), StringTable.GetString(2047555), StringTable.GetString(1986922), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2577))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(1993215))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), PASS_2025.Enums._RangeType), StringTable.GetString(1993185), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1370), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), PASS_2025.Enums._RangeType), StringTable.GetString(1983997), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416), StringTable.GetString(1983943), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(19)) = panel.FormatRaw(StringTable.GetString(1983095))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), PASS_2025.Enums._RangeType), StringTable.GetString(1983046), StringTable.GetString(1986922), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2577))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2006838))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                ' The slot-12 range button keeps Case 2's type and fourth entry, but takes its own
                ' label and final entry 1134.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(84), PASS_2025.Enums._RangeType), StringTable.GetString(2035146), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(1134))
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(2006910), StringTable.GetString(2026300), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2706))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(2006853), StringTable.GetString(2026300), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2695))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), PASS_2025.Enums._RangeType), StringTable.GetString(2026302), StringTable.GetString(2026246), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3788))
                panel.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(1944979))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The fourth title's text differs from Case 2. Its footer below uses the same new
                ' string id.
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(2035266), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(2044632), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4336), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2035266), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(2044632), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This last footer uses a string id other than the matching last title, so title
                ' and footer text differ for this entry, as they do in Cases 4 and 5.
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(2035525), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(339))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Slot 238 keeps its position from Case 2, but gets new strings and fourth entry
                ' 1136.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2035680), StringTable.GetString(2037158), ConstantTable2.ConstantHashValue(1136), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2034743), StringTable.GetString(2030890), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2044632), StringTable.GetString(2030854), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029625), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(1402), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029579), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029583), StringTable.GetString(2029664), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029639), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2019896), StringTable.GetString(2019889), ConstantTable2.ConstantHashValue(3968), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024556), StringTable.GetString(2019874), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024169), StringTable.GetString(2019950), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            Case 4
                ' Case 4 changes the template further: FormatCell replaces FormatCellWithValue,
                ' the typed button at slot 6 is gone and a range button takes that slot later, the
                ' slot-12 range type becomes entry 158, and the first column gains a button at
                ' slot 261.
                windowTitle = StringTable.GetString(1908724)
                upperBound = ConstantTable2.ConstantHashValue(158)
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' The first argument to BeginPage is entry 158, the same entry used for
                ' upperBound. Editing it in ConstantTable2 therefore changes the opening call and
                ' the array size at the same time.
                panel.BeginPage(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCell has no trailing value argument, unlike Cases 1 to 3. The header text
                ' id is shared with Cases 2 and 3.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCell(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4328), panel.FormatText(StringTable.GetString(2019911), ""))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(1955013), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(1975197), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(1975170))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1979296), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1969360))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(1969444))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(1967433), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(1967906))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(1966196))
                items(ConstantTable2.ConstantHashValue(10)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1966168), StringTable.GetString(1993129), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(61))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1993119), StringTable.GetString(1993210), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(1993215))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), PASS_2025.Enums._RangeType), StringTable.GetString(1993185), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1370), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), PASS_2025.Enums._RangeType), StringTable.GetString(1983997), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416), StringTable.GetString(1983943), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(19)) = panel.FormatRaw(StringTable.GetString(1983095))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), PASS_2025.Enums._RangeType), StringTable.GetString(1983046), StringTable.GetString(1986922), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2577))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2006838))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                ' The range type here is entry 158, the same entry that gives the bound. The
                ' fourth and last entries are 122 and 1141, which no other branch uses.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), PASS_2025.Enums._RangeType), StringTable.GetString(2036152), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(1141))
                ' Slot 6 holds a typed button in Cases 1 to 3, but this range button in Case 4.
                ' Readers of slot 6 should not assume one kind of control.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(117), PASS_2025.Enums._RangeType), StringTable.GetString(2036116), StringTable.GetString(2036210), ConstantTable2.ConstantHashValue(962), ConstantTable2.ConstantHashValue(1142))
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._RangeType), StringTable.GetString(2006910), StringTable.GetString(2036176), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2706))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(2006853), StringTable.GetString(2026300), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2695))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), PASS_2025.Enums._RangeType), StringTable.GetString(2026302), StringTable.GetString(2036167), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3788))
                panel.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(1944979))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The fourth title text is specific to this branch, and the matching footer below
                ' uses the same id.
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(2036249), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(2044632), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Entry 4337 is Case 4's own LayoutPanel key.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4337), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2024556), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2036249), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(2044632), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(2024685), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' As in Case 3, the last footer's string id differs from the last title's.
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(2035525), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(339))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Slots 238 and 261 both receive buttons here. Slot 261 is empty in Cases 1 to 3.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2056882), StringTable.GetString(2056946), ConstantTable2.ConstantHashValue(1144), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2056928), StringTable.GetString(2057021), ConstantTable2.ConstantHashValue(1145), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2034743), StringTable.GetString(2030890), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2044632), StringTable.GetString(2030854), ConstantTable2.ConstantHashValue(874), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' The second column's layout and buttons are unchanged from Cases 1 to 3.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029625), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(1402), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029579), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029583), StringTable.GetString(2029664), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029639), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2019896), StringTable.GetString(2019889), ConstantTable2.ConstantHashValue(3968), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024556), StringTable.GetString(2019874), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024169), StringTable.GetString(2019950), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
            Case 5
                ' Case 5 has a shorter first section. It has no second typed button, a new group
                ' of range and typed buttons at slots 340, 47, 524, 220, 209 and 212, six titles
                ' and footers instead of seven, and a local leftMargin shared by the margin and
                ' column calls.
                windowTitle = StringTable.GetString(1908724)
                upperBound = ConstantTable2.ConstantHashValue(158)
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' The opening BeginPage uses entry 306, which no other branch passes as a first
                ' argument.
                panel.BeginPage(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Only this branch passes entry 2 as FormatCell's first argument. The other header
                ' calls pass entry 1, and the width-like entry 4338 is also specific to this
                ' branch.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCell(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(4338), panel.FormatText(StringTable.GetString(2063451), ""))
                ' These two text-line string ids are shared with Case 7 and with branch 181 of
                ' Case 9.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(2063494), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(2063592), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The FormatPlain entry here goes to slot 34. Cases 1 to 4 put it at slot 40.
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(1975170))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1980883), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4069), ConstantTable2.ConstantHashValue(4339), "", ConstantTable2.ConstantHashValue(338))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1969360))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(1969444))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(1967433), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(1967906))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(2050211))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1966168), StringTable.GetString(2050272), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(61))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(1993119), StringTable.GetString(2050326), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2050386))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), PASS_2025.Enums._RangeType), StringTable.GetString(1993185), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1370), StringTable.GetString(1983995), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), PASS_2025.Enums._RangeType), StringTable.GetString(1983997), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416), StringTable.GetString(1983943), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2006838))
                ' BuildToolButtonSimple takes a tool type from entry 7 plus entry 959. Cases 1 to
                ' 4 instead call BuildToolButtonBasic with type entry 8 and no extra argument.
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildToolButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ToolButton), ConstantTable2.ConstantHashValue(959))
                items(ConstantTable2.ConstantHashValue(340)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(2050614), StringTable.GetString(2050649), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2704))
                ' The three BuildTypedButtonLabel calls share type, third and fifth arguments and
                ' differ by label and fourth entry. Only the third call passes a real string id as
                ' its last argument.
                items(ConstantTable2.ConstantHashValue(47)) = panel.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2050632), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4340), ConstantTable2.ConstantHashValue(2765), "")
                items(ConstantTable2.ConstantHashValue(524)) = panel.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2050693), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4341), ConstantTable2.ConstantHashValue(2765), "")
                items(ConstantTable2.ConstantHashValue(220)) = panel.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2050770), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4342), ConstantTable2.ConstantHashValue(2765), StringTable.GetString(2050823))
                ' This range button takes slot 209, where Cases 1 to 4 keep label C. Because of
                ' that, label C is moved to slot 45 further down.
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(2050632), StringTable.GetString(2050931), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2714))
                items(ConstantTable2.ConstantHashValue(212)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2050693), StringTable.GetString(2050649), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(2718))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), PASS_2025.Enums._RangeType), StringTable.GetString(2026302), StringTable.GetString(2049130), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(2720))
                panel.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(1944979))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                ' Label C goes to slot 45 because slot 209 is taken above. Slot 45 is free in this
                ' branch, since its six footers use slots 41, 21, 111, 118, 108 and 114.
                items(ConstantTable2.ConstantHashValue(45)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2049924), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(2050002), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(2048080), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(2024169), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Entry 4343 is this branch's LayoutPanel key, and the last argument stays at
                ' entry 85, as in Cases 1 to 4.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4343), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                ' leftMargin is assigned once and read by both SetMargins calls and by
                ' LayoutColumns. Changing this single assignment moves the footers, the first
                ' column and the second column's inset together.
                leftMargin = ConstantTable2.ConstantHashValue(141)
                panel.SetMargins(leftMargin, ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2049924), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2050002), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(2048080), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The last footer uses string id 2035525, while the last title uses 2024169, the
                ' same split as in Cases 3 and 4.
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(2035525), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                panel.SavePage()
                ' The first column here keeps leftMargin and uses entry 149 as its second margin,
                ' as Case 1 does.
                panel.SetMargins(leftMargin, ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2048727), StringTable.GetString(2048841), ConstantTable2.ConstantHashValue(691), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2052785), StringTable.GetString(2052817), ConstantTable2.ConstantHashValue(1549), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2050002), StringTable.GetString(2075768), ConstantTable2.ConstantHashValue(4344), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2024169), StringTable.GetString(2019950), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' The second argument is leftMargin minus entry 107, rather than a table entry on
                ' its own. As a hypothetical, with a left margin of 30 and entry 107 of 10, the
                ' column call would get 20. It then always stays entry 107 smaller than the
                ' margin.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), leftMargin - ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(149))
                ' Slots 58 and 59 move from the first column into the second in this branch. The
                ' second column is therefore six buttons long, the same length as the first
                ' column.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029579), StringTable.GetString(1993337), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029583), StringTable.GetString(2029664), ConstantTable2.ConstantHashValue(1401), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029639), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2019896), StringTable.GetString(2019889), ConstantTable2.ConstantHashValue(3968), ConstantTable2.ConstantHashValue(223))
            Case 7
                ' No branch handles offset 6, so an id at the base plus six returns without any
                ' output. Case 7 follows the Case 0 opening style and uses SetPageVisibility with
                ' entry 353.
                windowTitle = StringTable.GetString(1908724)
                upperBound = ConstantTable2.ConstantHashValue(158)
                ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCellWithValue gets width-like entry 4345 and trailing entry 306. Both
                ' differ from Cases 1 to 3.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4345), panel.FormatText(StringTable.GetString(2074966), ""), ConstantTable2.ConstantHashValue(306))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(2063494), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(2063592), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(1975170))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1980883), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4069), ConstantTable2.ConstantHashValue(2726), "", ConstantTable2.ConstantHashValue(338))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(1969360))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(1969444))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(1967433), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' This FormatPlain heading text is unique to Case 7. The two range buttons below
                ' carry final entries 2727 and 2723, which are also used only here.
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2073904))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(2074002), StringTable.GetString(2074086), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2727))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), PASS_2025.Enums._RangeType), StringTable.GetString(2074167), StringTable.GetString(2074219), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2723))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2006838))
                ' Slot 149 gets a FormatRaw entry here. In other branches that table entry appears
                ' only as a margin or layout argument.
                items(ConstantTable2.ConstantHashValue(149)) = panel.FormatRaw(StringTable.GetString(2074183))
                ' tooltip is computed here and read only by the BuildTypedButtonLabel call a few
                ' calls below. The builders in between do not write the variable, so the value
                ' passed is exactly this FormatText result.
                tooltip = panel.FormatText(StringTable.GetString(2074336), "")
                items(ConstantTable2.ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2074511), StringTable.GetString(2074583), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(4346))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2074561), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4070), ConstantTable2.ConstantHashValue(2729), "", ConstantTable2.ConstantHashValue(137))
                ' This is the only straight-line call that passes a computed string, tooltip,
                ' rather than a string id or an empty string as the last argument.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2072762), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4071), ConstantTable2.ConstantHashValue(2730), tooltip)
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2074561), StringTable.GetString(2050931), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2766))
                items(ConstantTable2.ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(420), PASS_2025.Enums._RangeType), StringTable.GetString(2073063), StringTable.GetString(2073199), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2735))
                items(ConstantTable2.ConstantHashValue(138)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(499), PASS_2025.Enums._RangeType), StringTable.GetString(2073314), StringTable.GetString(2073360), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2736))
                ' Spacer and plain label entries alternate here. The spacer widths are entries 4
                ' and 632, and the same label ids and the entry-632 spacer reappear in Case 9's
                ' branch 189.
                items(ConstantTable2.ConstantHashValue(198)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                items(ConstantTable2.ConstantHashValue(199)) = panel.BuildLabelPlain(StringTable.GetString(2073466))
                items(ConstantTable2.ConstantHashValue(221)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(632))
                items(ConstantTable2.ConstantHashValue(249)) = panel.BuildLabelPlain(StringTable.GetString(2073520))
                items(ConstantTable2.ConstantHashValue(76)) = panel.FormatRaw(StringTable.GetString(2073578))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(364), PASS_2025.Enums._RangeType), StringTable.GetString(2079762), StringTable.GetString(2079838), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(2731))
                items(ConstantTable2.ConstantHashValue(204)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(2038), PASS_2025.Enums._RangeType), StringTable.GetString(2079812), StringTable.GetString(2080632), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(2734))
                ' Case 7's MoveTo uses entry 303 as its first coordinate, unlike the entry 141
                ' used in Cases 1 to 5.
                panel.MoveTo(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(1944979))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The titles use slots 98, 147, 110 and 109 for their third to sixth entries. The
                ' footers below put the same texts in slots 45, 118, 108 and 111, so matching a
                ' title to its footer has to go by string id, not by slot order.
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(2078885), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(2077831), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(2078017), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2089713), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(1948540))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(1948535), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4347), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                ' The footer margins use entry 137 here, and the first column then uses entry 89.
                ' That makes Case 7 the only straight-line branch with different left margins for
                ' footers and columns.
                panel.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(2078885), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2077831), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(2078017), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2089713), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                panel.SavePage()
                ' The first column's second margin, entry 309, is also LayoutColumns' third
                ' argument below. Changing one of the two entries therefore leaves the columns
                ' mismatched.
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2096456), StringTable.GetString(2095920), ConstantTable2.ConstantHashValue(4120), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2078885), StringTable.GetString(1983943), ConstantTable2.ConstantHashValue(4074), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(875), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(3965), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' LayoutColumns takes entries 136, 32 and 309. Branch 201 of Case 9 reuses entries
                ' 136 and 309 with a different middle value.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                ' Four of these six second-column buttons use the same strings as Case 9's branch
                ' 201, with different fourth entries.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094259), StringTable.GetString(2094240), ConstantTable2.ConstantHashValue(4075), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094314), StringTable.GetString(2094296), ConstantTable2.ConstantHashValue(4076), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094290), StringTable.GetString(2094392), ConstantTable2.ConstantHashValue(4077), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094406), StringTable.GetString(2094517), ConstantTable2.ConstantHashValue(4078), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094730), StringTable.GetString(2080632), ConstantTable2.ConstantHashValue(4119), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2093107), StringTable.GetString(2093211), ConstantTable2.ConstantHashValue(4123), ConstantTable2.ConstantHashValue(223))
            Case 8
                ' Case 8 builds its entries through a state loop instead of straight-line calls.
                ' The visible order of the branch labels below is not the order they run in.
                windowTitle = StringTable.GetString(1908724)
                ' The state starts at entry 328 and is XORed before the first test. The first
                ' branch to run is therefore entry 328 XOR entry 637, not entry 328 itself.
                Dim state As Integer = ConstantTable2.ConstantHashValue(328)
                ' The loop has no exit condition. The only way out is the Return in branch 203, so
                ' any path has to reach that branch for the Sub to finish.
                Do
                    ' Each branch ends by storing a literal, and this XOR turns it into the next
                    ' branch label. Because XOR undoes itself, a branch that stores s leads to the
                    ' branch labelled s XOR mask, much as 5 XOR 3 gives 6 and 6 XOR 3 gives 5
                    ' again.
                    state = state Xor ConstantTable2.ConstantHashValue(637)
                    Select Case state
                        Case 182
                            ' The array has length entry 15. Five assignments fill it, and
                            ' String.Concat joins elements in index order, not in the order they
                            ' were assigned. The separator string lands between the parts only if
                            ' the table indices follow that sequence.
                            Dim titleParts(ConstantTable2.ConstantHashValue(15) - 1) As String
                            ' titlePart1, titlePart2 and titlePart3 are assigned only in branch
                            ' 194. They hold text here only if that branch ran earlier in this
                            ' pass through the loop.
                            titleParts(ConstantTable2.ConstantHashValue(0)) = titlePart1
                            titleParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2093490)
                            titleParts(ConstantTable2.ConstantHashValue(2)) = titlePart2
                            titleParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2093490)
                            titleParts(ConstantTable2.ConstantHashValue(7)) = titlePart3
                            joined = String.Concat(titleParts)
                            ' The joined parts are passed through FormatText before they reach the
                            ' header cell, using width-like entry 2684 and trailing entry 265.
                            items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2684), panel.FormatText(joined, ""), ConstantTable2.ConstantHashValue(265))
                            ' The text lines here go to slots 147 and 110 with second argument
                            ' entry 451, unlike Cases 1 to 7, which use slots 164 and 166 and
                            ' entry 155.
                            items(ConstantTable2.ConstantHashValue(147)) = panel.BuildTextLine(StringTable.GetString(2093615), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            items(ConstantTable2.ConstantHashValue(110)) = panel.BuildTextLine(StringTable.GetString(2093654), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            items(ConstantTable2.ConstantHashValue(137)) = panel.FormatPlain(StringTable.GetString(1975170))
                            items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1980883), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(910), ConstantTable2.ConstantHashValue(1892), "", ConstantTable2.ConstantHashValue(338))
                            ' Storing 124 sends the loop, after the XOR, to whichever branch
                            ' carries that combined label. The next step is therefore decided by
                            ' the mask, not by this branch's position in the source.
                            state = 124
                        Case 183
                            ' Five titles fill slots 34 to 40. The third title passes entry 1
                            ' rather than entry 15 as its second argument, which no other
                            ' MakeTitle call does.
                            items(ConstantTable2.ConstantHashValue(34)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(35)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(36)) = panel.MakeTitle(StringTable.GetString(2094079), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(40)) = panel.MakeTitle(StringTable.GetString(2094033), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(37)) = panel.MakeTitle(StringTable.GetString(2050002), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' BackupPage is called with a table-derived Boolean. RestoreBackup in
                            ' branch 185 and branch 192 takes the same kind of argument, so these
                            ' calls work as pairs across different branches.
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            state = 2
                        Case 184
                            ' Every button in this loop passes entry 342 as its last argument,
                            ' where the straight-line branches pass entry 223.
                            items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2083967), StringTable.GetString(2083917), ConstantTable2.ConstantHashValue(935), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094259), StringTable.GetString(2094240), ConstantTable2.ConstantHashValue(934), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2084693), StringTable.GetString(2084806), ConstantTable2.ConstantHashValue(937), ConstantTable2.ConstantHashValue(342))
                            ' RestorePage is followed by LayoutColumns with columnLeft,
                            ' columnWidth and marginC. Those are assigned in branches 190 and 193,
                            ' so both must run before this branch for the call to get values other
                            ' than zero.
                            panel.RestorePage()
                            panel.LayoutColumns(columnLeft, columnWidth, marginC)
                            items(ConstantTable2.ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2029639), StringTable.GetString(1983947), ConstantTable2.ConstantHashValue(936), ConstantTable2.ConstantHashValue(342))
                            state = 115
                        Case 185
                            ' The title at slot 523 comes right before RestoreBackup, which undoes
                            ' the BackupPage from branch 183 if the branches run in that order.
                            items(ConstantTable2.ConstantHashValue(523)) = panel.MakeTitle(StringTable.GetString(2087677), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(81)) = panel.FormatPlain(StringTable.GetString(1948540))
                            ' BuildFullButtonHeight takes the place of the spaced button at slot
                            ' 48 that the straight-line branches use. Its extra string id comes
                            ' before the shared caption.
                            items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(2087770), StringTable.GetString(1948535), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            ' gridStyle.Tint6 and gridStyle.Shade are assigned only here.
                            ' LayoutPanelC in branch 193 reads gridStyle, so this branch must run
                            ' first for those fields to carry these entries.
                            gridStyle.Tint6 = ConstantTable2.ConstantHashValue(204)
                            gridStyle.Shade = ConstantTable2.ConstantHashValue(18)
                            state = 121
                        Case 186
                            panel.RestorePage()
                            ' This LayoutColumns call uses fixed table entries rather than the
                            ' column variables, so it does not depend on branches 190 or 193
                            ' having run.
                            panel.LayoutColumns(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(39)) = panel.MakeTitle(StringTable.GetString(2087914), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(190)) = panel.MakeTitle(StringTable.GetString(2085931), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(309)) = panel.MakeTitle(StringTable.GetString(2107412), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(38)) = panel.MakeTitle(StringTable.GetString(2107548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 1
                        Case 187
                            ' The range buttons here use range types 687 and 505 with fourth entry
                            ' 474. These appear only in this loop.
                            items(ConstantTable2.ConstantHashValue(82)) = panel.FormatRaw(StringTable.GetString(2113501))
                            items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(687), PASS_2025.Enums._RangeType), StringTable.GetString(2113485), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2454))
                            items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(505), PASS_2025.Enums._RangeType), StringTable.GetString(2123751), StringTable.GetString(2026300), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(506))
                            items(ConstantTable2.ConstantHashValue(303)) = panel.FormatPlain(StringTable.GetString(2006838))
                            items(ConstantTable2.ConstantHashValue(338)) = panel.FormatRaw(StringTable.GetString(2128875))
                            ' The tool button uses BuildToolButtonSimple with type entry 7 and
                            ' entry 494, following Case 5's form rather than Cases 1 to 4.
                            items(ConstantTable2.ConstantHashValue(674)) = panel.BuildToolButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ToolButton), ConstantTable2.ConstantHashValue(494))
                            state = 4
                        Case 188
                            ' The six notes are only stored here, and branch 198 joins them. That
                            ' branch reads them as Nothing if it runs before this one.
                            note1 = StringTable.GetString(2128852)
                            note2 = StringTable.GetString(2126872)
                            note3 = StringTable.GetString(2126959)
                            note4 = StringTable.GetString(2127121)
                            note5 = StringTable.GetString(2127217)
                            note6 = StringTable.GetString(2127181)
                            state = 126
                        Case 189
                            items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                            items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                            items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                            items(ConstantTable2.ConstantHashValue(336)) = panel.TextHeadingC()
                            ' SavePage comes before the margins are reset to entry 206 on both
                            ' sides. The next state is taken from table entry 67 rather than a
                            ' literal, so changing that entry reroutes the loop.
                            panel.SavePage()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            ' This is the only branch in Case 8 whose next state comes from
                            ' ConstantTable2. Its successor is entry 67 XOR entry 637.
                            state = ConstantTable2.ConstantHashValue(67)
                        Case 190
                            ' columnStart, columnOffset and columnLeft are assigned only here.
                            ' Branches 184, 191, 197 and 199 read them for LayoutColumns, so this
                            ' branch has to come first for those calls to see these values.
                            columnOffset = ConstantTable2.ConstantHashValue(118)
                            columnStart = ConstantTable2.ConstantHashValue(507)
                            columnLeft = ConstantTable2.ConstantHashValue(691)
                            items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                            panel.SavePage()
                            ' SetMargins reads marginA and marginB, which only branch 193 assigns.
                            ' If branch 193 has not run yet, both are still zero at this point.
                            panel.SetMargins(marginA, marginB)
                            state = 125
                        Case 191
                            ' BackupPage is called just before RestorePage. The backup taken here
                            ' is what RestoreBackup in branch 192 can return to later.
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.RestorePage()
                            ' This column call uses columnStart and columnOffset from branch 190
                            ' and marginC from branch 193.
                            panel.LayoutColumns(columnStart, columnOffset, marginC)
                            items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2127352), StringTable.GetString(2127345), ConstantTable2.ConstantHashValue(512), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2050002), StringTable.GetString(2075768), ConstantTable2.ConstantHashValue(933), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2107548), StringTable.GetString(2127317), ConstantTable2.ConstantHashValue(2480), ConstantTable2.ConstantHashValue(342))
                            state = 0
                        Case 192
                            items(ConstantTable2.ConstantHashValue(46)) = panel.MakeFooter(StringTable.GetString(2127408), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(44)) = panel.MakeFooter(StringTable.GetString(2050002), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' RestoreBackup follows the two footers and comes before the closing
                            ' FormatPlain at slot 339 and the SavePage.
                            panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            items(ConstantTable2.ConstantHashValue(339)) = panel.FormatPlain(StringTable.GetString(2127521))
                            panel.SavePage()
                            ' SetMargins pairs marginA with marginC here, whereas branch 190 pairs
                            ' it with marginB. Both values come from branch 193.
                            panel.SetMargins(marginA, marginC)
                            state = 112
                        Case 193
                            ' LayoutPanelC reads gridStyle, whose Tint6 and Shade fields are set
                            ' in branch 185, along with the whole items array as filled so far.
                            PanelLayoutHelper.LayoutPanelC(ConstantTable2.ConstantHashValue(4348), gridStyle, items, panel, ConstantTable2.ConstantHashValue(158))
                            panel.SetPageSize(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(0))
                            ' marginB, marginC, marginA and columnWidth are set only here. They
                            ' feed later SetMargins and LayoutColumns calls in other branches.
                            marginB = ConstantTable2.ConstantHashValue(206)
                            marginC = ConstantTable2.ConstantHashValue(339)
                            marginA = ConstantTable2.ConstantHashValue(90)
                            columnWidth = ConstantTable2.ConstantHashValue(89)
                            state = 6
                        Case 194
                            ' This is the only ReDim in Case 8. Entries written by branches that
                            ' run before it are discarded with the old array, so this branch has
                            ' to run first for those slots to survive.
                            upperBound = ConstantTable2.ConstantHashValue(158)
                            ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                            ' BeginPage here uses entry 507. Case 9's branch 186 passes the same
                            ' entry to SetPageVisibility.
                            panel.BeginPage(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                            ' The three title parts are assigned here, and branch 182 joins them.
                            ' Their assignment order does not matter, because the join goes by
                            ' array index.
                            titlePart2 = StringTable.GetString(2127653)
                            titlePart1 = StringTable.GetString(2126048)
                            titlePart3 = StringTable.GetString(2117046)
                            state = 14
                        Case 195
                            items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            ' As in Cases 0 to 7, the label's index argument and the separator's
                            ' slot use the same table entry, 109 here.
                            items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                            panel.BeginGroup()
                            items(ConstantTable2.ConstantHashValue(109)) = panel.BuildSeparator()
                            panel.EndGroup()
                            items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                            state = 5
                        Case 196
                            ' This label and range group reuses Case 0's FormatPlain string
                            ' 1932170 and label 1932287 alongside the shared slot-25 and slot-24
                            ' pair.
                            items(ConstantTable2.ConstantHashValue(328)) = panel.FormatPlain(StringTable.GetString(1969360))
                            items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetString(1969444))
                            items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(1967433), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetString(1932170))
                            items(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), PASS_2025.Enums._RangeType), StringTable.GetString(1932287), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(2453))
                            state = 3
                        Case 197
                            items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(340)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(220)) = panel.MakeFooter(StringTable.GetString(2094079), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.RestorePage()
                            ' The start is shifted left by entry 65, and the offset is widened by
                            ' the same entry, so start plus offset stays the same. As a
                            ' hypothetical, a start of 100 and an offset of 20 with a shift of 5
                            ' become 95 and 25, still summing to 120.
                            panel.LayoutColumns(columnStart - ConstantTable2.ConstantHashValue(65), columnOffset + ConstantTable2.ConstantHashValue(65), marginB)
                            state = 127
                        Case 198
                            ' noteParts has length entry 8 and takes six assignments. As in branch
                            ' 182, String.Concat joins them in index order, and FormatText is
                            ' applied to the whole result afterwards.
                            Dim noteParts(ConstantTable2.ConstantHashValue(8) - 1) As String
                            noteParts(ConstantTable2.ConstantHashValue(0)) = note1
                            noteParts(ConstantTable2.ConstantHashValue(1)) = note2
                            noteParts(ConstantTable2.ConstantHashValue(2)) = note3
                            noteParts(ConstantTable2.ConstantHashValue(12)) = note4
                            noteParts(ConstantTable2.ConstantHashValue(7)) = note5
                            noteParts(ConstantTable2.ConstantHashValue(15)) = note6
                            joined = panel.FormatText(String.Concat(noteParts), "")
                            ' BuildTypedButtonSimple is called only here. It takes the joined
                            ' notes as its text and adds entries 278, 0 and 0 after it.
                            items(ConstantTable2.ConstantHashValue(8)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2137755), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2687), ConstantTable2.ConstantHashValue(4308), joined, ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2138049), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(4309))
                            items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2136132), StringTable.GetString(2134367), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2748))
                            ' Each typed button in branches 198, 201 and 202 reuses the label of
                            ' the range button just before it, with last argument entry 137.
                            items(ConstantTable2.ConstantHashValue(19)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2136132), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2460), ConstantTable2.ConstantHashValue(2688), "", ConstantTable2.ConstantHashValue(137))
                            items(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(309), PASS_2025.Enums._RangeType), StringTable.GetString(2134772), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2749))
                            state = 113
                        Case 199
                            items(ConstantTable2.ConstantHashValue(209)) = panel.MakeFooter(StringTable.GetString(2094033), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(212)) = panel.MakeFooter(StringTable.GetString(2087914), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(2085931), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            panel.RestorePage()
                            ' This LayoutColumns call pairs columnLeft and columnWidth with
                            ' marginB. Branch 184 uses marginC in that position, so the two column
                            ' layouts differ only in that third value.
                            panel.LayoutColumns(columnLeft, columnWidth, marginB)
                            items(ConstantTable2.ConstantHashValue(524)) = panel.MakeFooter(StringTable.GetString(2107548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 120
                        Case 200
                            ' The first-column buttons here use entry 342 and include the shared
                            ' slot-51 and slot-55 captions seen in other branches' columns.
                            items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2158035), StringTable.GetString(2158028), ConstantTable2.ConstantHashValue(1460), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(2024243), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(343), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094079), StringTable.GetString(2156621), ConstantTable2.ConstantHashValue(345), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2156747), StringTable.GetString(2156740), ConstantTable2.ConstantHashValue(511), ConstantTable2.ConstantHashValue(342))
                            state = 7
                        Case 201
                            items(ConstantTable2.ConstantHashValue(10)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(309), PASS_2025.Enums._RangeType), StringTable.GetString(2156859), StringTable.GetString(2073360), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2750))
                            items(ConstantTable2.ConstantHashValue(21)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2156859), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2467), ConstantTable2.ConstantHashValue(2690), "", ConstantTable2.ConstantHashValue(137))
                            items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(2157146), StringTable.GetString(2050649), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2756))
                            items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), PASS_2025.Enums._RangeType), StringTable.GetString(2159758), StringTable.GetString(2160008), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(2755))
                            items(ConstantTable2.ConstantHashValue(22)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2159758), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2471), ConstantTable2.ConstantHashValue(1910), "", ConstantTable2.ConstantHashValue(137))
                            items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(499), PASS_2025.Enums._RangeType), StringTable.GetString(2160276), StringTable.GetString(2050649), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(2693))
                            state = 114
                        Case 202
                            items(ConstantTable2.ConstantHashValue(20)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2160276), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2474), ConstantTable2.ConstantHashValue(2694), "", ConstantTable2.ConstantHashValue(137))
                            ' BuildButtonWithHeight is called only here. It adds a trailing entry
                            ' 137 to the basic button arguments, with button type entry 7.
                            items(ConstantTable2.ConstantHashValue(108)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2174592), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2476), ConstantTable2.ConstantHashValue(137))
                            items(ConstantTable2.ConstantHashValue(631)) = panel.FormatRaw(StringTable.GetString(2172985))
                            items(ConstantTable2.ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(816), PASS_2025.Enums._RangeType), StringTable.GetString(2173090), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(927), ConstantTable2.ConstantHashValue(2477))
                            ' MoveTo uses entry 98, as in Case 9's branch 189.
                            panel.MoveTo(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(335)) = panel.FormatPlain(StringTable.GetString(1944979))
                            state = 123
                        Case 203
                            items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2173919), StringTable.GetString(2171991), ConstantTable2.ConstantHashValue(939), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2048727), StringTable.GetString(2048841), ConstantTable2.ConstantHashValue(938), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2087677), StringTable.GetString(2172540), ConstantTable2.ConstantHashValue(2481), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2171112), StringTable.GetString(2171547), ConstantTable2.ConstantHashValue(2484), ConstantTable2.ConstantHashValue(342))
                            items(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2171525), StringTable.GetString(2171625), ConstantTable2.ConstantHashValue(2485), ConstantTable2.ConstantHashValue(342))
                            ' Return leaves the Sub directly from inside the loop. Whatever state
                            ' other branches would still set is never reached, and items keeps
                            ' what was written so far.
                            Return
                        Case Else
                            ' An XOR result with no matching label resets the state to the seed.
                            ' The following pass then repeats the first step of the chain.
                            state = ConstantTable2.ConstantHashValue(328)
                    End Select
                Loop
            Case 9
                ' Case 9 runs its own state loop, seeded with entry 26 and masked with entry 218.
                ' The same XOR rule applies: a stored s leads to the branch labelled s XOR the
                ' mask.
                windowTitle = StringTable.GetString(1908724)
                ' phase starts at entry 26 and is XORed before its first test, so entry 26 is
                ' never itself used as a branch label on the first pass.
                Dim phase As Integer = ConstantTable2.ConstantHashValue(26)
                Do
                    phase = phase Xor ConstantTable2.ConstantHashValue(218)
                    Select Case phase
                        Case 180
                            ' caption3 and caption4 are set here, but caption1 and caption2 come
                            ' from whichever of branches 186, 191 or 194 ran last. A later
                            ' assignment replaces an earlier one, so the joined text depends on
                            ' the path.
                            caption3 = StringTable.GetString(2171590)
                            caption4 = StringTable.GetString(2171681)
                            ' captionParts has length entry 6 and seven assignments. String.Concat
                            ' joins them by index, and the result becomes the typed button text at
                            ' slot 518.
                            Dim captionParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                            captionParts(ConstantTable2.ConstantHashValue(0)) = caption1
                            captionParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2093490)
                            captionParts(ConstantTable2.ConstantHashValue(2)) = caption2
                            captionParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2093490)
                            captionParts(ConstantTable2.ConstantHashValue(7)) = caption3
                            captionParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2093490)
                            captionParts(ConstantTable2.ConstantHashValue(8)) = caption4
                            combined = String.Concat(captionParts)
                            items(ConstantTable2.ConstantHashValue(518)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2178124), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), combined, ConstantTable2.ConstantHashValue(264))
                            items(ConstantTable2.ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(2162738), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            phase = 22
                        Case 181
                            ' caption3 is replaced here before the three-part header join.
                            ' caption4 and caption5 are not part of this header.
                            caption3 = StringTable.GetString(2162811)
                            Dim headerParts(ConstantTable2.ConstantHashValue(15) - 1) As String
                            headerParts(ConstantTable2.ConstantHashValue(0)) = caption1
                            headerParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2093490)
                            headerParts(ConstantTable2.ConstantHashValue(2)) = caption2
                            headerParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2093490)
                            headerParts(ConstantTable2.ConstantHashValue(7)) = caption3
                            combined = String.Concat(headerParts)
                            ' FormatCellRange is called only here. It takes two width-like
                            ' entries, 4349 and 4350, before the formatted header text and
                            ' trailing entry 158.
                            items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4349), ConstantTable2.ConstantHashValue(4350), panel.FormatText(combined, ""), ConstantTable2.ConstantHashValue(158))
                            items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextLine(StringTable.GetString(2063494), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextLine(StringTable.GetString(2063592), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            phase = 17
                        Case 182
                            ' LayoutGridC receives styleMetrics with Tint3 to Tint5 set here.
                            ' Offset1, Offset3 and Tint2 are set in branch 192, so they reach this
                            ' call only if that branch ran first.
                            styleMetrics.Tint3 = ConstantTable2.ConstantHashValue(251)
                            styleMetrics.Tint4 = ConstantTable2.ConstantHashValue(214)
                            styleMetrics.Tint5 = ConstantTable2.ConstantHashValue(279)
                            PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4128), styleMetrics, items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            ' This second SetPageVisibility call comes after the grid layout and
                            ' uses entries 218 and 85, unlike the opening call in branch 186.
                            panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                            phase = 19
                        Case 183
                            ' SavePage and SetMargins come before the first three buttons.
                            ' RestorePage in branch 198 then ends this column.
                            panel.SavePage()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1969732), StringTable.GetString(2024130), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(1967454), StringTable.GetString(1969360), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2030945), StringTable.GetString(1938143), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                            phase = 108
                        Case 184
                            items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                            items(ConstantTable2.ConstantHashValue(23)) = panel.TextHeadingC()
                            panel.SavePage()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            phase = 109
                        Case 185
                            ' TextHeadingE at slot 64 is followed by SavePage and footer margins
                            ' set from entry 303.
                            items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                            panel.SavePage()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(1969732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            phase = 107
                        Case 186
                            ' The only ReDim in Case 9 uses entry 773 as its bound. Entries
                            ' written before this branch runs are lost, so it must run before any
                            ' branch whose entries are meant to stay.
                            upperBound = ConstantTable2.ConstantHashValue(773)
                            ReDim items(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                            panel.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            ' caption1 and caption2 are first set here. Branches 191 and 194
                            ' overwrite them later if they run afterwards.
                            caption1 = StringTable.GetString(2163145)
                            caption2 = StringTable.GetString(2163427)
                            phase = 31
                        Case 187
                            items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetString(1975170))
                            ' The typed buttons at slots 6 and 114 use final entries 338 and 728.
                            ' Case 0 passes entry 728 as the first argument of SetPageVisibility.
                            items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1980883), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(585), ConstantTable2.ConstantHashValue(2738), "", ConstantTable2.ConstantHashValue(338))
                            items(ConstantTable2.ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(1979296), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1463), ConstantTable2.ConstantHashValue(1464), "", ConstantTable2.ConstantHashValue(728))
                            items(ConstantTable2.ConstantHashValue(9)) = panel.FormatPlain(StringTable.GetString(1969360))
                            items(ConstantTable2.ConstantHashValue(112)) = panel.FormatPlain(StringTable.GetString(1969444))
                            phase = 21
                        Case 188
                            ' Five range buttons follow, with range types 458, 644, 88 and 648.
                            ' Several of them use the same second string id.
                            items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(2031501), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(2031572), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(2168865), StringTable.GetString(2169116), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), PASS_2025.Enums._RangeType), StringTable.GetString(2168061), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(2168428), StringTable.GetString(2168400), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            phase = 104
                        Case 189
                            items(ConstantTable2.ConstantHashValue(297)) = panel.BuildLabelPlain(StringTable.GetString(2073466))
                            items(ConstantTable2.ConstantHashValue(298)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(632))
                            items(ConstantTable2.ConstantHashValue(299)) = panel.BuildLabelPlain(StringTable.GetString(2073520))
                            ' MoveTo here uses entry 98, as in branch 202 of Case 8, before the
                            ' FormatPlain at slot 19.
                            panel.MoveTo(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(19)) = panel.FormatPlain(StringTable.GetString(1944979))
                            phase = 98
                        Case 190
                            ' optionParts has length entry 25 and nine assignments covering all
                            ' five captions. Its text depends on whichever branches last set each
                            ' caption.
                            Dim optionParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                            optionParts(ConstantTable2.ConstantHashValue(0)) = caption1
                            optionParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2093490)
                            optionParts(ConstantTable2.ConstantHashValue(2)) = caption2
                            optionParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2093490)
                            optionParts(ConstantTable2.ConstantHashValue(7)) = caption3
                            optionParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2093490)
                            optionParts(ConstantTable2.ConstantHashValue(8)) = caption4
                            optionParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2093490)
                            optionParts(ConstantTable2.ConstantHashValue(24)) = caption5
                            combined = String.Concat(optionParts)
                            items(ConstantTable2.ConstantHashValue(152)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2178124), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), combined, ConstantTable2.ConstantHashValue(264))
                            items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(2031501), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), PASS_2025.Enums._RangeType), StringTable.GetString(2031572), StringTable.GetString(2143229), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), PASS_2025.Enums._RangeType), StringTable.GetString(2168865), StringTable.GetString(2169116), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            phase = 110
                        Case 191
                            ' caption1 and caption2 are overwritten here after the slot-2 and
                            ' slot-12 range buttons are built, so only joins that run later see
                            ' the new values.
                            items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), PASS_2025.Enums._RangeType), StringTable.GetString(1969732), StringTable.GetString(1969838), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), PASS_2025.Enums._RangeType), StringTable.GetString(1967454), StringTable.GetString(1967433), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            items(ConstantTable2.ConstantHashValue(10)) = panel.FormatPlain(StringTable.GetString(1932170))
                            caption1 = StringTable.GetString(2167790)
                            caption2 = StringTable.GetString(2167751)
                            phase = 30
                        Case 192
                            items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetString(1948540))
                            items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._ButtonType), StringTable.GetString(2087770), StringTable.GetString(1948535), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            ' Offset1, Offset3 and Tint2 of styleMetrics are set only here.
                            ' LayoutGridC in branch 182 sees them only when this branch precedes
                            ' it.
                            styleMetrics.Offset1 = ConstantTable2.ConstantHashValue(101)
                            styleMetrics.Offset3 = ConstantTable2.ConstantHashValue(146)
                            styleMetrics.Tint2 = ConstantTable2.ConstantHashValue(248)
                            phase = 28
                        Case 193
                            items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(2190704), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(2168428), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(2077831), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(2078017), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(1938094))
                            ' The next phase is read from entry 102 rather than a literal, so that
                            ' table entry alone decides which branch follows.
                            phase = ConstantTable2.ConstantHashValue(102)
                        Case 194
                            ' All five captions are set here together. This is the only branch
                            ' that assigns caption5, which the five-caption join in branch 190
                            ' reads.
                            caption1 = StringTable.GetString(2191218)
                            caption2 = StringTable.GetString(2189478)
                            caption3 = StringTable.GetString(2189455)
                            caption4 = StringTable.GetString(2189621)
                            caption5 = StringTable.GetString(2182898)
                            phase = 20
                        Case 195
                            ' helpText is assigned only in branch 196. If this branch runs first,
                            ' the button receives Nothing as its text argument.
                            items(ConstantTable2.ConstantHashValue(82)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2072762), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4071), ConstantTable2.ConstantHashValue(2730), helpText, ConstantTable2.ConstantHashValue(353))
                            items(ConstantTable2.ConstantHashValue(328)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2074561), StringTable.GetString(2182856), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2766))
                            items(ConstantTable2.ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(420), PASS_2025.Enums._RangeType), StringTable.GetString(2073063), StringTable.GetString(2183056), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2735))
                            items(ConstantTable2.ConstantHashValue(138)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(499), PASS_2025.Enums._RangeType), StringTable.GetString(2073314), StringTable.GetString(2182856), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2736))
                            items(ConstantTable2.ConstantHashValue(147)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                            phase = 23
                        Case 196
                            items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), PASS_2025.Enums._RangeType), StringTable.GetString(2168428), StringTable.GetString(2168400), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            items(ConstantTable2.ConstantHashValue(32)) = panel.FormatPlain(StringTable.GetString(2006838))
                            ' helpText is computed here for branch 195. Nothing else reads it, so
                            ' this assignment has to come before that branch for the value to be
                            ' passed.
                            helpText = panel.FormatText(StringTable.GetString(2181689), "")
                            items(ConstantTable2.ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2074511), StringTable.GetString(2006864), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(4346))
                            items(ConstantTable2.ConstantHashValue(329)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._ButtonType), StringTable.GetString(2074561), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4070), ConstantTable2.ConstantHashValue(2729), "", ConstantTable2.ConstantHashValue(137))
                            phase = 105
                        Case 197
                            ' metrics.Indent is the only field set before LayoutWithStyle, so
                            ' every other field of metrics keeps its default value for this call.
                            metrics.Indent = ConstantTable2.ConstantHashValue(338)
                            PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(1), metrics, items, panel)
                            items(ConstantTable2.ConstantHashValue(4)) = panel.BuildLabelA()
                            items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                            ' FormatDefault is stored at slot 773, the same entry used as the
                            ' bound in branch 186. This keeps the default entry at the last index.
                            items(ConstantTable2.ConstantHashValue(773)) = panel.FormatDefault()
                            phase = 18
                        Case 198
                            items(ConstantTable2.ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031501), StringTable.GetString(2031495), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2031572), StringTable.GetString(2031552), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2168865), StringTable.GetString(2205001), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2204064), StringTable.GetString(2204044), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                            ' RestorePage ends the first column here, but LayoutColumns for the
                            ' second column runs in branch 201, so any branch reached in between
                            ' is built from the restored page.
                            panel.RestorePage()
                            phase = 99
                        Case 199
                            items(ConstantTable2.ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(1967454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(2190704), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(2168428), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(2077831), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(111)) = panel.MakeTitle(StringTable.GetString(2078017), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            phase = 106
                        Case 200
                            items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(1945072), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                            panel.BeginGroup()
                            items(ConstantTable2.ConstantHashValue(109)) = panel.BuildSeparator()
                            panel.EndGroup()
                            phase = 111
                        Case 201
                            ' LayoutColumns uses entries 136, 147 and 309. Four buttons follow,
                            ' with strings shared with Case 7's second column.
                            panel.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094259), StringTable.GetString(2094240), ConstantTable2.ConstantHashValue(4351), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094314), StringTable.GetString(2094296), ConstantTable2.ConstantHashValue(4352), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094290), StringTable.GetString(2204263), ConstantTable2.ConstantHashValue(4353), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2094406), StringTable.GetString(2094517), ConstantTable2.ConstantHashValue(4354), ConstantTable2.ConstantHashValue(223))
                            ' Return leaves the loop and the Sub. The array and panel keep
                            ' everything built along the path taken so far.
                            Return
                        Case Else
                            ' An unmatched phase resets to the seed, entry 26. The next pass then
                            ' restarts the chain from its first step.
                            phase = ConstantTable2.ConstantHashValue(26)
                    End Select
                Loop
        End Select
    End Sub
End Module
