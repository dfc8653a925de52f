' Fills in one panel description for a given id. BuildEntries picks a layout variant from id, sets
' a caption, replaces the entries array and stores the string returned by each PanelState builder
' call in a slot whose index comes from ConstantTable2, with the visible text taken from
' StringTable. PanelState carries layout state between calls (indent level, margins, wrap, row
' height, current top and height), so the order of calls decides what each builder produces. The
' PanelLayoutHelper passes sit between groups of entries and see only the slots filled before they
' run. Three variants run straight through; two run as step loops whose next step is chosen by
' XORing a stage value.
Imports PASS_2025.Enums

''' <summary>
''' Declares only BuildEntries and no fields. Nothing persists between calls except what the caller
''' holds in the ByRef arguments, so all inputs and outputs pass through the parameter list.
''' </summary>
Module RibbonLayout

    ''' <summary>
    ''' id is only read, even though it is passed ByRef. caption, upperBound and entries are
    ''' outputs. panel is both read and changed: because it is ByRef, the indent, margin, wrap and
    ''' row-height changes made here stay in the caller's PanelState after return. Every slot index
    ''' is ConstantHashValue(k) for a literal key k, and "slot k" below means the slot under key k.
    ''' The same key always gives the same slot, but this code does not show whether two keys can
    ''' give the same index.
    ''' </summary>
    Public Sub BuildEntries(ByRef id As Integer, ByRef caption As String, ByRef upperBound As Integer, ByRef entries() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' Dispatch is on how far id is from a base value in ConstantTable2, not on id itself. For
        ' example, an id equal to that base plus 5 gives a difference of 5 and runs the second
        ' straight-line variant, and an id equal to the base plus 6 runs the first step loop. An
        ' id below the base gives a negative difference and falls to Case Else. Changing the base
        ' value in the table moves every variant at once.
        Select Case id - ConstantTable2.ConstantHashValue(454)
            ' First straight-line variant. It sizes entries, sets page visibility, builds the
            ' header and control rows with three indented button groups, runs LayoutWithStyle,
            ' builds labels and titles, runs LayoutPanel, and then builds the footers and basic
            ' buttons under two margin settings. Case 5 and Case 8 repeat this skeleton with
            ' different arguments, so a change to the structure here usually has to be made there
            ' as well.
            Case 0
                ' All five handled variants read the caption from the same StringTable entry, so
                ' the caption alone does not tell the caller which variant ran.
                caption = StringTable.GetText(2128409)
                ' upperBound is returned to the caller and also sizes entries on the next line.
                ' The FormatDefault entry later in this block uses the same key, 309, so that
                ' write lands exactly on index upperBound.
                upperBound = ConstantTable2.ConstantHashValue(309)
                ' The new upper index is upperBound plus table entry 1 minus one. With upperBound
                ' = U and t1 = ConstantHashValue(1), the valid indices run from 0 to U + t1 − 1,
                ' so the slot at index U stays in range only while t1 is at least 1. ReDim without
                ' Preserve allocates a fresh array whose slots all start as Nothing. Any slot this
                ' block does not write is therefore Nothing for the caller, and anything the
                ' caller passed in is dropped.
                ReDim entries(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' top anchors every indented button in this variant. Each one gets top plus a
                ' table offset as its y argument, so changing top moves all of the nested groups
                ' by the same amount.
                Dim top As Integer = ConstantTable2.ConstantHashValue(730)
                ' buttonWidth is the width passed to the header typed buttons. In this variant the
                ' later typed buttons use colWidth, while Case 8 passes buttonWidth there too, so
                ' the two variants react differently if one of these keys changes.
                Dim buttonWidth As Integer = ConstantTable2.ConstantHashValue(338)
                ' Runs before any entry is built, so every later builder call sees these page
                ' settings. The third argument is a comparison of a table value with zero, not a
                ' Boolean literal, so whether it is True depends on ConstantTable2.
                panel.SetPageVisibility(top, ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Header cell in slot 1. panel.LookupText is evaluated before FormatCellWithValue
                ' is entered, so the lookup sees the panel as SetPageVisibility left it. The width
                ' passed is buttonWidth, whereas Case 5 uses a separate key for this argument.
                entries(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4417), panel.LookupText(StringTable.GetText(2125990), ""), buttonWidth)
                ' FormatPlain receives only a string, so anything else that affects its output has
                ' to come from outside its argument list, such as the state already held in panel.
                ' Moving this call past a SetWrap or SetMargins can change what it returns.
                entries(ConstantTable2.ConstantHashValue(112)) = panel.FormatPlain(StringTable.GetText(2126219))
                ' CType from an Integer to the _ButtonType enum does not check that the value is a
                ' defined member. A table value outside the enum still converts and reaches the
                ' builder unchanged. Here the third argument is table entry 0, while the typed
                ' buttons in slots 356 and 108 of this variant pass entry 1 in that position.
                entries(ConstantTable2.ConstantHashValue(10)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2126470), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4418), ConstantTable2.ConstantHashValue(2787), "", buttonWidth)
                entries(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(2126693))
                entries(ConstantTable2.ConstantHashValue(340)) = panel.FormatPlain(StringTable.GetText(2126768))
                ' BuildRangeButton takes a _RangeType, converted from a table value with the same
                ' unchecked CType, followed by two StringTable texts and two numbers. The first
                ' text, entry 2126757, comes back later in this variant as a title, a footer and a
                ' basic button caption. Editing that string entry changes all four places, and
                ' switching one of them to another key separates them.
                entries(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(2126757), StringTable.GetText(2126748), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Same shape as the previous range button, using text 2126801, which also comes
                ' back as a title, footer and basic button caption. Both step loops make this
                ' identical call but store the result in slot 112 instead of slot 6.
                entries(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(2126801), StringTable.GetText(2120872), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(4419))
                ' This plain text, entry 2120837, comes right before the type-458 range button
                ' here and in Case 5 and Case 8. In the step loops it comes right before the
                ' type-113 range button, under slot 107.
                entries(ConstantTable2.ConstantHashValue(220)) = panel.FormatPlain(StringTable.GetText(2120837))
                ' This call with range type 458 is identical in Case 0, Case 5 and Case 8. The
                ' step loops replace it with a type-113 call that has a different second text and
                ' third number, so a change here does not reach them.
                entries(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(2120945), StringTable.GetText(2121001), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(2977))
                entries(ConstantTable2.ConstantHashValue(524)) = panel.FormatPlain(StringTable.GetText(2121652))
                ' FormatRaw is used for a few texts instead of FormatPlain. The text for this slot
                ' is one of the places where the variants differ in wording: Case 8 uses a
                ' different StringTable entry here.
                entries(ConstantTable2.ConstantHashValue(20)) = panel.FormatRaw(StringTable.GetText(2119620))
                ' leftCol and colWidth are read from the table only after the header rows are
                ' built, and are used by the indented groups and the typed buttons that follow.
                ' Case 5 takes leftCol from key 141 and declares colWidth further down. Case 8
                ' takes leftCol from key 644 and has no colWidth.
                Dim leftCol As Integer = ConstantTable2.ConstantHashValue(149)
                Dim colWidth As Integer = ConstantTable2.ConstantHashValue(212)
                ' Slot 2 gets a button whose last argument is colWidth. Case 5 passes leftCol in
                ' that position and Case 8 passes buttonWidth, so the source of this argument
                ' depends on the variant.
                entries(ConstantTable2.ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117670), StringTable.GetText(2117644), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(4420), colWidth)
                ' linkText is looked up into a local before the call that uses it. Like every
                ' LookupText here, it reads the panel as it stands after all the builder calls
                ' made so far.
                Dim linkText As String = panel.LookupText(StringTable.GetText(2117634), "")
                ' The third argument is entry 1 here, while the first typed button above passes
                ' entry 0. The width is colWidth, so this button and the nested group under it
                ' change together when colWidth changes.
                entries(ConstantTable2.ConstantHashValue(356)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2117730), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4421), ConstantTable2.ConstantHashValue(2789), linkText, colWidth)
                ' Opens an indent level for the five nested buttons, and the matching Unindent
                ' follows them. Each Indent in this variant is closed before the next top-level
                ' entry, so the panel ends at its starting indent level. Dropping either half
                ' leaves every later builder call, and the caller, working at a different level.
                panel.Indent()
                ' The first nested button gets a fixed x from the table, y = top plus key 215, and
                ' entry 1 as its last argument. The four that follow take their x from leftCol and
                ' entry 118 as their last argument. For example, raising top by 10 raises this y
                ' argument by 10, and it does the same for every nested button that adds an offset
                ' to top.
                entries(ConstantTable2.ConstantHashValue(12)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117818), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(2975), "", ConstantTable2.ConstantHashValue(106), top + ConstantTable2.ConstantHashValue(215), ConstantTable2.ConstantHashValue(1))
                ' Slots 198 and 221 get the same x argument (leftCol plus entry 2), the same y
                ' argument (top plus key 523) and the same last argument. Slots 199 and 249
                ' likewise share x = leftCol and y = top plus key 136. Within each pair only the
                ' strings and the fifth number differ. Changing the position of one member without
                ' the other separates two entries that now get identical coordinates.
                entries(ConstantTable2.ConstantHashValue(198)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117779), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2790), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(523), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(199)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117851), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4423), "", leftCol, top + ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(221)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117980), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2792), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(523), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(249)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2118185), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2804), "", leftCol, top + ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(118))
                ' Closes the indent level opened for this group. The range button that follows
                ' reads CurrentTop and CurrentHeight, so it sees the panel after this Unindent,
                ' not the indented state.
                panel.Unindent()
                ' The y argument is CurrentTop plus key 67 and the height is CurrentHeight minus
                ' the same key 67, so the two shifts cancel at the far edge. With CurrentTop = T,
                ' CurrentHeight = H and offset d, y = T + d and height = H − d, so y + height = T
                ' + H. Both properties are read when this statement runs, so the result depends on
                ' every builder call made before it.
                entries(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2138677), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2983), "", ConstantTable2.ConstantHashValue(0), panel.CurrentTop + ConstantTable2.ConstantHashValue(67), panel.CurrentHeight - ConstantTable2.ConstantHashValue(67))
                ' The LookupText argument is evaluated before BuildTypedButtonHeight runs, just
                ' like the hoisted linkText above. Inlining a lookup or moving it into a local
                ' makes no difference as long as no builder call runs between the lookup and its
                ' use.
                entries(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2138633), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4424), ConstantTable2.ConstantHashValue(2788), panel.LookupText(StringTable.GetText(2138707), ""), buttonWidth)
                ' Opens an indent level for a single nested button, which is closed straight after
                ' it.
                panel.Indent()
                ' The x argument is key 293, not the key 106 used by the other first-in-group
                ' buttons of this variant. The y argument is top plus key 56, so this button is
                ' still anchored to the same top as the other nested groups.
                entries(ConstantTable2.ConstantHashValue(7)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2138787), StringTable.GetText(2133058), ConstantTable2.ConstantHashValue(4425), ConstantTable2.ConstantHashValue(2984), "", ConstantTable2.ConstantHashValue(293), top + ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(1))
                panel.Unindent()
                ' Text 2133628 is built with FormatRaw in all five variants, under different
                ' slots: 45 here and in Case 8, 104 in Case 5, and 110 in both step loops.
                entries(ConstantTable2.ConstantHashValue(45)) = panel.FormatRaw(StringTable.GetText(2133628))
                ' The basic tool-button builder takes only the tool type. The step loops use
                ' BuildToolButton with the same type plus two extra numbers.
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' loadsText is read before the builder call. The step loops look it up under a
                ' different key, 2184099, while the straight-line variants use 2133604.
                Dim loadsText As String = panel.LookupText(StringTable.GetText(2133604), "")
                ' All three trailing numbers are table entry 0. The later BuildTypedButtonSimple
                ' call passes a computed width in the first of these positions instead. Case 8
                ' passes a different fifth argument here (key 2832 instead of 2800).
                entries(ConstantTable2.ConstantHashValue(138)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2133579), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4426), ConstantTable2.ConstantHashValue(2800), loadsText, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unlike the range buttons built right after an Unindent, this one passes entry 0
                ' for its last three numbers instead of values taken from CurrentTop and
                ' CurrentHeight, so these arguments do not depend on the panel's current state.
                entries(ConstantTable2.ConstantHashValue(328)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2133742), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2784), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' portsText is the looked-up text for the typed button that opens the second
                ' nested group.
                Dim portsText As String = panel.LookupText(StringTable.GetText(2133926), "")
                ' The width is colWidth here and in Case 5. Case 8 passes buttonWidth.
                entries(ConstantTable2.ConstantHashValue(329)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2134014), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4427), ConstantTable2.ConstantHashValue(4428), portsText, colWidth)
                ' Opens the indent level for the second five-button group. The group is closed by
                ' the Unindent after its last button, before AddWraparound runs.
                panel.Indent()
                ' This group has the same pattern as the first: one button at a fixed x (key 106)
                ' with entry 1 as its last argument, then two pairs with shared x/y arguments (303
                ' with 336, 335 with 80). Its y offsets come from keys 309 and 307 instead of 523
                ' and 136, so the two groups can be placed separately while both still follow top.
                entries(ConstantTable2.ConstantHashValue(82)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158324), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(4429), "", ConstantTable2.ConstantHashValue(106), top + ConstantTable2.ConstantHashValue(215), ConstantTable2.ConstantHashValue(1))
                ' key 309 here is a y offset added to top. The same key sized upperBound, but the
                ' two uses are independent in the code.
                entries(ConstantTable2.ConstantHashValue(303)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158303), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2813), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(335)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2155697), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4430), "", leftCol, top + ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(336)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154505), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2807), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(80)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154972), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2843), "", leftCol, top + ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(118))
                panel.Unindent()
                ' AddWraparound returns an entry like the builders do. Its argument here is entry
                ' 1. The step loops call it twice, once with entry 1 and once with entry 8.
                entries(ConstantTable2.ConstantHashValue(81)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(1))
                ' Reads CurrentTop and CurrentHeight after the second group is closed, with the
                ' same key-67 shift as the earlier range button. The sum y + height again equals
                ' CurrentTop + CurrentHeight at the moment of the call.
                entries(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2155037), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2816), "", ConstantTable2.ConstantHashValue(0), panel.CurrentTop + ConstantTable2.ConstantHashValue(67), panel.CurrentHeight - ConstantTable2.ConstantHashValue(67))
                ' The step loops use this raw text too, under slot 1326. Case 8 uses a different
                ' string here.
                entries(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetText(2155314))
                ' The width is colWidth plus key 107. Case 8 passes buttonWidth here instead, so
                ' in that variant this button does not follow colWidth.
                entries(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2148773), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4431), ConstantTable2.ConstantHashValue(2815), "", colWidth + ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Range button of type 109. The same key, 109, later names the list slot, but the
                ' code uses the two values separately.
                entries(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetText(2148856), StringTable.GetText(2148825), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2785))
                ' Changes wrap settings before the label-and-list section, so it affects the
                ' entries built after it. The same call with the same two keys comes at this point
                ' in Case 0, Case 5 and Case 8.
                panel.SetWrap(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(209)) = panel.FormatPlain(StringTable.GetText(2148809))
                ' Label with a text and two numbers (entry 1 and key 207). The step loops build a
                ' label with the same method in slot 681, with a different text and second number.
                entries(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(2148885), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex is given key 109, the same key as the slot the list is stored
                ' in two calls later. The label and the list stay linked only while both use the
                ' same key. Change one and the label refers to a different slot.
                entries(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' The list is built inside its own indent level, which is closed straight after,
                ' so only the list is affected by it.
                panel.Indent()
                entries(ConstantTable2.ConstantHashValue(109)) = panel.BuildList()
                panel.Unindent()
                ' metrics is declared without New and filled in field by field, so it is used as a
                ' value. Only Width, RightMargin and RowHeight are set, and any other field keeps
                ' its default.
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Width = ConstantTable2.ConstantHashValue(203)
                metrics.RightMargin = ConstantTable2.ConstantHashValue(204)
                metrics.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' First layout pass. It receives entries as they stand now, so every slot that is
                ' only filled further down is still Nothing from the ReDim when this pass runs,
                ' unless the pass writes it itself. Moving a builder call from one side of this
                ' line to the other changes what the pass sees. The style argument is entry 0 here
                ' and in Case 8, and entry 2 in Case 5.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(0), metrics, entries, panel)
                ' These labels, headings and the FormatDefault entry are built after the layout
                ' pass, so they are not part of the entries it received.
                entries(ConstantTable2.ConstantHashValue(634)) = panel.BuildLabelA()
                entries(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' The key equals the one that set upperBound, so this write goes to index
                ' upperBound, the last index of the allocation when t1 is 1.
                entries(ConstantTable2.ConstantHashValue(309)) = panel.FormatDefault()
                entries(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                entries(ConstantTable2.ConstantHashValue(212)) = panel.TextHeadingC()
                ' Eight titles share every numeric argument (keys 15, 210 and 211 and three zeros)
                ' and differ only in text. Six of those texts come back below as footers and
                ' several as basic button captions. A wording change should be made through the
                ' shared StringTable key so that all the matching entries stay aligned.
                entries(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetText(2148953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(149)) = panel.MakeTitle(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(111)) = panel.MakeTitle(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(118)) = panel.MakeTitle(StringTable.GetText(2171520), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Plain text just before the full-height button and the second layout pass. It
                ' appears with the same text at this point in every variant.
                entries(ConstantTable2.ConstantHashValue(47)) = panel.FormatPlain(StringTable.GetText(2171646))
                ' Full-height button with type entry 12 and last argument key 141. The step loops
                ' build a spaced button from the same type and second text instead, with
                ' wrapOffset as its last argument.
                entries(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(2171628), StringTable.GetText(2171618), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Second layout pass. Like the first, it sees only the slots written so far;
                ' footers and basic buttons are still Nothing at this point. Its first argument is
                ' key 4432 here and in Case 8, and 4440 in Case 5.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4432), entries, panel, ConstantTable2.ConstantHashValue(218))
                ' Passes key 218 for both arguments, the same key just passed as LayoutPanel's
                ' last argument. It runs after the layout pass, so it affects only the heading,
                ' footers and buttons built after it.
                panel.SetWrap(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                entries(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Margins are set once before the footers and again before the basic buttons. Only
                ' the second argument changes between the two calls (key 206, then key 309), so
                ' footers and basic buttons are built under different margins.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' The six footers use the same texts as six of the eight titles: all except
                ' 2148953 and 2171520. They pass key 219 where the titles pass key 211. Otherwise
                ' their numeric arguments match the titles.
                entries(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(258)) = panel.MakeFooter(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(170)) = panel.MakeFooter(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(103)) = panel.MakeFooter(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(16)) = panel.MakeFooter(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(101)) = panel.MakeFooter(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This plain text is built under the first margin setting, because the second
                ' SetMargins call comes after it.
                entries(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(2171669))
                ' From here on the second margin argument is key 309 instead of key 206. Only the
                ' basic buttons that follow are built under it.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Ten basic buttons share the type entry 7 and a last argument of key 223. They
                ' differ in their two texts and third number. Texts 2126757, 2126801, 2148976,
                ' 2148944, 2171550 and 2171532 also appear as titles and footers, so the same
                ' StringTable entry labels several entries.
                entries(ConstantTable2.ConstantHashValue(674)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178262), StringTable.GetText(2178340), ConstantTable2.ConstantHashValue(4433), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(104)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178458), StringTable.GetText(2178550), ConstantTable2.ConstantHashValue(4434), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(817)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126757), StringTable.GetText(2178499), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(816)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126801), StringTable.GetText(2178802), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(768)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178780), StringTable.GetText(2176472), ConstantTable2.ConstantHashValue(4435), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(420)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2162808), StringTable.GetText(2162958), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(499)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148976), StringTable.GetText(2163054), ConstantTable2.ConstantHashValue(4436), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(1000)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148944), StringTable.GetText(2163114), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(631)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171550), StringTable.GetText(2169104), ConstantTable2.ConstantHashValue(4437), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(338)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171532), StringTable.GetText(2169163), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
                ' No code follows the Select, so this Return and reaching the end of the case have
                ' the same effect.
                Return

            ' Second straight-line variant. It follows the Case 0 order with these differences:
            ' another top key, another header width, a typed button in slot 24, a single nested
            ' button plus one five-button group (Case 0 has two groups), six titles, five footers
            ' and eight basic buttons.
            Case 5
                caption = StringTable.GetText(2128409)
                upperBound = ConstantTable2.ConstantHashValue(309)
                ReDim entries(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                ' top comes from key 316 here (key 730 in Case 0 and Case 8), so every nested
                ' button in this variant starts from a different anchor.
                Dim top As Integer = ConstantTable2.ConstantHashValue(316)
                Dim buttonWidth As Integer = ConstantTable2.ConstantHashValue(338)
                panel.SetPageVisibility(top, ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The header cell gets its width from key 265 instead of buttonWidth, and its text
                ' from a different lookup key.
                entries(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4438), panel.LookupText(StringTable.GetText(2169152), ""), ConstantTable2.ConstantHashValue(265))
                entries(ConstantTable2.ConstantHashValue(112)) = panel.FormatPlain(StringTable.GetText(2191187))
                entries(ConstantTable2.ConstantHashValue(10)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2189333), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4418), ConstantTable2.ConstantHashValue(2839), "", buttonWidth)
                ' Slot 24 gets a typed button here, while Case 0 and Case 8 store a range button
                ' under this key. Code that reads slot 24 should not assume which builder produced
                ' it.
                entries(ConstantTable2.ConstantHashValue(24)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2189500), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4069), ConstantTable2.ConstantHashValue(4439), "", buttonWidth)
                entries(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(2189483))
                ' Slot 6 uses range type 31 with its own texts and numbers, where Case 0 and Case
                ' 8 use the type-4 button also found in the step loops.
                entries(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetText(2189589), StringTable.GetText(2189673), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2751))
                entries(ConstantTable2.ConstantHashValue(220)) = panel.FormatPlain(StringTable.GetText(2120837))
                entries(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(2120945), StringTable.GetText(2121001), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(2977))
                ' leftCol comes from key 141 here (149 in Case 0). Key 141 is also passed to
                ' SetWrap and SetMargins later, but each use reads the table separately.
                Dim leftCol As Integer = ConstantTable2.ConstantHashValue(141)
                ' Slot 98 gets a plain text here. In Case 0 and Case 8, slot 98 holds the
                ' BuildLabelC entry, which this variant stores in slot 340 instead.
                entries(ConstantTable2.ConstantHashValue(98)) = panel.FormatPlain(StringTable.GetText(2188700))
                ' The last argument is leftCol, not colWidth as in Case 0. colWidth is not
                ' declared yet at this point in this variant.
                entries(ConstantTable2.ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117670), StringTable.GetText(2117644), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(2803), leftCol)
                ' The third argument is entry 1, as in Case 0 and unlike Case 8. The text is
                ' looked up inline.
                entries(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2138633), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4424), ConstantTable2.ConstantHashValue(2788), panel.LookupText(StringTable.GetText(2138707), ""), buttonWidth)
                panel.Indent()
                ' The single nested button uses x key 353 and y = top plus key 55, and its second
                ' text differs from Case 0's.
                entries(ConstantTable2.ConstantHashValue(7)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2138787), StringTable.GetText(2189022), ConstantTable2.ConstantHashValue(4425), ConstantTable2.ConstantHashValue(2984), "", ConstantTable2.ConstantHashValue(353), top + ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(1))
                panel.Unindent()
                ' Slot 12 holds a range button here. In Case 0 and Case 8 it holds the first
                ' button of the first nested group.
                entries(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2189124), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(2806))
                entries(ConstantTable2.ConstantHashValue(45)) = panel.FormatPlain(StringTable.GetText(2187437))
                entries(ConstantTable2.ConstantHashValue(104)) = panel.FormatRaw(StringTable.GetText(2133628))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' colWidth is declared here, before the portsText button and the colWidth-based
                ' width further down that use it.
                Dim colWidth As Integer = ConstantTable2.ConstantHashValue(212)
                Dim loadsText As String = panel.LookupText(StringTable.GetText(2133604), "")
                entries(ConstantTable2.ConstantHashValue(138)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2133579), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4426), ConstantTable2.ConstantHashValue(2800), loadsText, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(328)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2133742), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2784), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Dim portsText As String = panel.LookupText(StringTable.GetText(2133926), "")
                entries(ConstantTable2.ConstantHashValue(329)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2134014), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4427), ConstantTable2.ConstantHashValue(4428), portsText, colWidth)
                panel.Indent()
                ' First button of the five-button group: x key 353, y = top plus key 215, last
                ' argument entry 1. The texts differ from Case 0.
                entries(ConstantTable2.ConstantHashValue(82)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2188071), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(4429), "", ConstantTable2.ConstantHashValue(353), top + ConstantTable2.ConstantHashValue(215), ConstantTable2.ConstantHashValue(1))
                entries(ConstantTable2.ConstantHashValue(303)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158303), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2813), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(118))
                ' These two use y = top plus key 3145, while their partners use key 309. As in
                ' Case 0, 303 pairs with 336 and 335 pairs with 80 on identical x/y arguments.
                entries(ConstantTable2.ConstantHashValue(335)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2155697), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4430), "", leftCol, top + ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(336)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154505), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2807), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(80)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154972), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2843), "", leftCol, top + ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(118))
                panel.Unindent()
                entries(ConstantTable2.ConstantHashValue(81)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(1))
                entries(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2155037), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2816), "", ConstantTable2.ConstantHashValue(0), panel.CurrentTop + ConstantTable2.ConstantHashValue(67), panel.CurrentHeight - ConstantTable2.ConstantHashValue(67))
                entries(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetText(2155314))
                ' The width is colWidth plus key 107, which relies on colWidth having been
                ' assigned earlier in this case.
                entries(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2148773), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4431), ConstantTable2.ConstantHashValue(2815), "", colWidth + ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetText(2148856), StringTable.GetText(2148825), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2785))
                panel.SetWrap(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(209)) = panel.FormatPlain(StringTable.GetText(2148809))
                entries(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(2148885), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                entries(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                panel.Indent()
                entries(ConstantTable2.ConstantHashValue(109)) = panel.BuildList()
                panel.Unindent()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Width = ConstantTable2.ConstantHashValue(203)
                metrics.RightMargin = ConstantTable2.ConstantHashValue(204)
                metrics.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' Style argument is entry 2 here, entry 0 in Case 0 and Case 8. The metrics fields
                ' are otherwise set from the same keys.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(2), metrics, entries, panel)
                entries(ConstantTable2.ConstantHashValue(634)) = panel.BuildLabelA()
                ' Stores BuildLabelC in slot 340, because slot 98 already holds a plain text in
                ' this variant.
                entries(ConstantTable2.ConstantHashValue(340)) = panel.BuildLabelC()
                entries(ConstantTable2.ConstantHashValue(309)) = panel.FormatDefault()
                entries(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                entries(ConstantTable2.ConstantHashValue(212)) = panel.TextHeadingC()
                ' Six titles with the same numeric arguments as in Case 0. Four of their texts
                ' (2148944, 2171550, 2171532 and the first two) are shared with footers or basic
                ' buttons of this variant.
                entries(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(2195090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetText(2195389), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(149)) = panel.MakeTitle(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(111)) = panel.MakeTitle(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(118)) = panel.MakeTitle(StringTable.GetText(2193941), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(47)) = panel.FormatPlain(StringTable.GetText(2171646))
                entries(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(2171628), StringTable.GetText(2171618), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Second layout pass, with first argument key 4440 instead of 4432. The entries
                ' built after it are not included.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4440), entries, panel, ConstantTable2.ConstantHashValue(218))
                panel.SetWrap(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                entries(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' Five footers. They repeat five of the six title texts and leave out 2193941.
                entries(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(2195090), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(258)) = panel.MakeFooter(StringTable.GetText(2195389), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(103)) = panel.MakeFooter(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(16)) = panel.MakeFooter(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(101)) = panel.MakeFooter(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(2171669))
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Eight basic buttons share type entry 7 and last argument key 223. Their first
                ' entry and the 816 and 817 entries use texts and third numbers different from
                ' Case 0.
                entries(ConstantTable2.ConstantHashValue(674)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2182621), StringTable.GetText(2182837), ConstantTable2.ConstantHashValue(4441), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(768)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178780), StringTable.GetText(2176472), ConstantTable2.ConstantHashValue(4435), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(420)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2162808), StringTable.GetText(2162958), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(816)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2195389), StringTable.GetText(2182911), ConstantTable2.ConstantHashValue(4442), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(817)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2182885), StringTable.GetText(2182867), ConstantTable2.ConstantHashValue(4443), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(1000)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148944), StringTable.GetText(2163114), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(631)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171550), StringTable.GetText(2169104), ConstantTable2.ConstantHashValue(4437), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(338)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171532), StringTable.GetText(2169163), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
                Return

            ' First step-loop variant. It builds the same kinds of entries as the straight-line
            ' variants, but in labelled steps, one per pass of the Do loop, with the next step
            ' chosen by stage. The only exit is the Return in the step labelled -156, so the loop
            ' runs until that step is reached, or until an exception propagates.
            Case 6
                caption = StringTable.GetText(2128409)
                ' These four locals start at zero, the Integer default. Step -157 sets envLeft,
                ' colWidth and rowTop, and step -159 sets wrapOffset. Every step that reads one of
                ' them depends on its setting step having run earlier in the same call; otherwise
                ' it passes values built on zero.
                Dim envLeft As Integer
                Dim colWidth As Integer
                Dim rowTop As Integer
                Dim wrapOffset As Integer
                ' The starting stage comes from an outside call. Case Else makes the same call
                ' with the same argument to restart the sequence.
                Dim stage As Integer = SampleSizeCalculator2.SelectConstant(81)
                Do
                    ' Each pass first XORs stage with a fixed table value K, then dispatches on
                    ' the result. Because XOR is its own inverse, a step that stores S sends the
                    ' next pass to the label equal to S Xor K, not to S itself. To send a step to
                    ' label L, store L Xor K. Storing L directly would dispatch to L Xor K
                    ' instead.
                    stage = stage Xor ConstantTable2.ConstantHashValue(208)
                    Select Case stage
                        ' Sets wrap, builds a plain text, a basic label and a label whose last
                        ' argument is a looked-up text, then opens an indent level. The loop's
                        ' three Indent calls (steps -176, -166 and -164) are matched by three
                        ' Unindent calls (steps -174, -169 and -158). The panel returns to its
                        ' starting indent only if each step runs exactly once.
                        Case -176
                            panel.SetWrap(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
                            entries(ConstantTable2.ConstantHashValue(245)) = panel.FormatPlain(StringTable.GetText(2148809))
                            entries(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelTextBasic(StringTable.GetText(2181432), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                            entries(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelTextSimple(StringTable.GetText(2181463), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), panel.LookupText(StringTable.GetText(2179584), ""))
                            panel.Indent()
                            stage = -28
                        ' A range button, plain texts and a raw text matching the straight-line
                        ' header rows, stored under different slots (112, 107, 25, 116, 329). The
                        ' type-113 range button differs from the type-458 one in the straight-line
                        ' variants.
                        Case -175
                            entries(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(2126801), StringTable.GetText(2120872), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(4419))
                            entries(ConstantTable2.ConstantHashValue(107)) = panel.FormatPlain(StringTable.GetText(2120837))
                            entries(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(113), _RangeType), StringTable.GetText(2120945), StringTable.GetText(2186248), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2977))
                            entries(ConstantTable2.ConstantHashValue(116)) = panel.FormatPlain(StringTable.GetText(2121652))
                            entries(ConstantTable2.ConstantHashValue(329)) = panel.FormatRaw(StringTable.GetText(2186446))
                            stage = -48
                        ' Four indented buttons positioned from envLeft and rowTop, so step -157
                        ' must have run first. Slots 258 and 103 share their x/y arguments, as do
                        ' 170 and 101. The step ends the indent level with Unindent.
                        Case -174
                            entries(ConstantTable2.ConstantHashValue(258)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158303), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2813), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(170)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2155697), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4430), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(103)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154505), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2807), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(101)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154972), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2843), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            panel.Unindent()
                            stage = -21
                        ' The only place this variant replaces entries, so every step that writes
                        ' a slot must run after this one. A write made earlier goes into the array
                        ' the caller passed in, and that array is dropped when this ReDim runs.
                        ' upperBound comes from key 158, which is also the key of the
                        ' FormatDefault slot written in step -159, so that slot is index
                        ' upperBound.
                        Case -173
                            upperBound = ConstantTable2.ConstantHashValue(158)
                            ReDim entries(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                            ' BeginSection takes the place of the SetPageVisibility call made by
                            ' the straight-line variants. Its last argument is the same zero
                            ' comparison of table entry 1.
                            panel.BeginSection(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                            ' headerText is looked up into a local, then passed to the header cell
                            ' stored in slot 1880. The width argument is key 338, the same key
                            ' buttonWidth comes from in the straight-line variants.
                            Dim headerText As String = panel.LookupText(StringTable.GetText(2183729), "")
                            entries(ConstantTable2.ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4417), headerText, ConstantTable2.ConstantHashValue(338))
                            stage = -22
                        ' Range button of type 659 with zero position arguments, the raw text
                        ' shared by all variants, a tool button with two extra numbers, and a
                        ' typed button whose text is looked up under key 2184099.
                        Case -172
                            entries(ConstantTable2.ConstantHashValue(328)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(659), _RangeType), StringTable.GetText(2138677), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2983), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(110)) = panel.FormatRaw(StringTable.GetText(2133628))
                            entries(ConstantTable2.ConstantHashValue(213)) = panel.BuildToolButton(CType(ConstantTable2.ConstantHashValue(8), _ToolButton), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4208))
                            Dim loadsText As String = panel.LookupText(StringTable.GetText(2184099), "")
                            entries(ConstantTable2.ConstantHashValue(111)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2133579), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4426), ConstantTable2.ConstantHashValue(2800), loadsText, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -23
                        ' A footer, a plain text, new margins (keys 206 and 137), and two basic
                        ' buttons. Both buttons are built under these margins, not the ones set in
                        ' step -159 or -165.
                        Case -171
                            entries(ConstantTable2.ConstantHashValue(203)) = panel.MakeFooter(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(1000)) = panel.FormatPlain(StringTable.GetText(2184170))
                            panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2206801), StringTable.GetText(2178340), ConstantTable2.ConstantHashValue(4433), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2206914), StringTable.GetText(2207363), ConstantTable2.ConstantHashValue(4446), ConstantTable2.ConstantHashValue(223))
                            stage = -45
                        ' Five titles with the same numeric arguments as the straight-line titles.
                        ' Their texts match the first, second, third, fifth and sixth
                        ' straight-line title texts.
                        Case -170
                            entries(ConstantTable2.ConstantHashValue(3)) = panel.MakeTitle(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(48)) = panel.MakeTitle(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(64)) = panel.MakeTitle(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(121)) = panel.MakeTitle(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(26)) = panel.MakeTitle(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -19
                        ' Builds a nested button whose first text argument is an empty literal and
                        ' closes the indent level. It then runs LayoutDefault, which sees only the
                        ' slots written by steps that ran before this one, and then builds two
                        ' labels.
                        Case -169
                            entries(ConstantTable2.ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), "", StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
                            panel.Unindent()
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), entries, panel)
                            entries(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelA()
                            entries(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                            ' The next stage comes from an outside call rather than a literal, so
                            ' which step follows cannot be read from this file. The value still
                            ' passes through the XOR at the top of the loop.
                            stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(125)
                        ' AddWraparound with entry 1, a range button with zero position arguments,
                        ' a raw text, a typed button whose width is colWidth plus key 107, and a
                        ' type-111 range button. The width depends on step -157 having set
                        ' colWidth.
                        Case -168
                            entries(ConstantTable2.ConstantHashValue(7)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(1))
                            entries(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2155037), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2816), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(1326)) = panel.FormatRaw(StringTable.GetText(2155314))
                            entries(ConstantTable2.ConstantHashValue(1358)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2148773), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4431), ConstantTable2.ConstantHashValue(2815), "", colWidth + ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetText(2148856), StringTable.GetText(2207547), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2802), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -29
                        ' Plain texts and a typed button with width key 136, followed by the
                        ' type-3 range button that the straight-line variants store in slot 24. It
                        ' is stored in slot 9 here.
                        Case -167
                            entries(ConstantTable2.ConstantHashValue(221)) = panel.FormatPlain(StringTable.GetText(2207490))
                            entries(ConstantTable2.ConstantHashValue(249)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2207596), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4444), ConstantTable2.ConstantHashValue(2805), "", ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetText(2126768))
                            entries(ConstantTable2.ConstantHashValue(238)) = panel.FormatPlain(StringTable.GetText(2126693))
                            entries(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(2126757), StringTable.GetText(2126748), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            stage = -30
                        ' A range button, the portsText lookup and a typed button with width
                        ' colWidth, then an indent level opened for the nested button built with
                        ' rowTop. Both colWidth and rowTop must already be set by step -157.
                        Case -166
                            entries(ConstantTable2.ConstantHashValue(118)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2133742), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2784), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            Dim portsText As String = panel.LookupText(StringTable.GetText(2207669), "")
                            entries(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2134014), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4427), ConstantTable2.ConstantHashValue(4428), portsText, colWidth)
                            panel.Indent()
                            entries(ConstantTable2.ConstantHashValue(12)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158324), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(4429), "", ConstantTable2.ConstantHashValue(1290), rowTop + ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(1))
                            stage = -31
                        ' The spaced button's last argument is wrapOffset, which is zero unless
                        ' step -159 has already run. LayoutPanel uses key 4445 and again sees only
                        ' the slots filled so far. The wrap and margins set afterwards apply only
                        ' to later steps.
                        Case -165
                            entries(ConstantTable2.ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(2171618), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), wrapOffset)
                            PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4445), entries, panel, ConstantTable2.ConstantHashValue(218))
                            panel.SetWrap(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(166)) = panel.TextHeadingE()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            stage = -20
                        ' The linkText lookup, a typed button with width colWidth, then an indent
                        ' level and two nested buttons, one at fixed x key 1290 and one at envLeft
                        ' plus entry 2. This level is closed in a later step, not here.
                        Case -164
                            Dim linkText As String = panel.LookupText(StringTable.GetText(2208081), "")
                            entries(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2208151), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4421), ConstantTable2.ConstantHashValue(2789), linkText, colWidth)
                            panel.Indent()
                            entries(ConstantTable2.ConstantHashValue(8)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2208238), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(2975), "", ConstantTable2.ConstantHashValue(1290), rowTop + ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(1))
                            entries(ConstantTable2.ConstantHashValue(146)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2197910), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2790), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            stage = -47
                        ' Five basic buttons sharing type entry 7 and last argument key 223. The
                        ' first of them is the only one whose two texts use the same StringTable
                        ' key.
                        Case -163
                            entries(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178780), StringTable.GetText(2176472), ConstantTable2.ConstantHashValue(2681), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2162808), StringTable.GetText(2162958), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2163054), StringTable.GetText(2163054), ConstantTable2.ConstantHashValue(4239), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148944), StringTable.GetText(2163114), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171550), StringTable.GetText(2169104), ConstantTable2.ConstantHashValue(4437), ConstantTable2.ConstantHashValue(223))
                            stage = -41
                        ' Three titles, then SetRowHeight with entry 0 before the plain text. That
                        ' text and every entry built after it in this call use the new row height.
                        Case -162
                            entries(ConstantTable2.ConstantHashValue(1)) = panel.MakeTitle(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(18)) = panel.MakeTitle(StringTable.GetText(2196055), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(4)) = panel.MakeTitle(StringTable.GetText(2196044), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(1009)) = panel.FormatPlain(StringTable.GetText(2171646))
                            stage = -24
                        ' Five footers with the same numeric arguments as the straight-line
                        ' footers. Their texts match five of the titles built in steps -170 and
                        ' -162.
                        Case -161
                            entries(ConstantTable2.ConstantHashValue(24)) = panel.MakeFooter(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(164)) = panel.MakeFooter(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(65)) = panel.MakeFooter(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -26
                        ' Five basic buttons. The last two reuse the texts and third numbers of
                        ' the straight-line buttons stored in slots 817 and 816.
                        Case -160
                            entries(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2203132), StringTable.GetText(2203120), ConstantTable2.ConstantHashValue(4447), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2203095), StringTable.GetText(2203171), ConstantTable2.ConstantHashValue(4448), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2223770), StringTable.GetText(2223763), ConstantTable2.ConstantHashValue(4449), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126757), StringTable.GetText(2178499), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126801), StringTable.GetText(2178802), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            stage = -18
                        ' Writes FormatDefault at key 158, the index upperBound from step -173. It
                        ' sets wrapOffset for step -165 and then sets margins (keys 141 and 206)
                        ' for the steps that follow.
                        Case -159
                            entries(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                            entries(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelB()
                            wrapOffset = ConstantTable2.ConstantHashValue(141)
                            entries(ConstantTable2.ConstantHashValue(309)) = panel.TextHeadingC()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                            stage = -27
                        ' Three nested buttons positioned from envLeft and rowTop, the Unindent
                        ' that closes their level, and a second AddWraparound, with entry 8
                        ' instead of entry 1.
                        Case -158
                            entries(ConstantTable2.ConstantHashValue(248)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2222596), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4423), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(251)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2222779), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2792), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(214)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2223005), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2804), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            panel.Unindent()
                            entries(ConstantTable2.ConstantHashValue(61)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(8))
                            stage = -25
                        ' Sets the three position locals that later steps read. colWidth is
                        ' assigned before the button on the next line uses it. rowTop is assigned
                        ' after this step's two builder calls, which is fine because neither of
                        ' them reads it.
                        Case -157
                            envLeft = ConstantTable2.ConstantHashValue(149)
                            colWidth = ConstantTable2.ConstantHashValue(212)
                            entries(ConstantTable2.ConstantHashValue(198)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117670), StringTable.GetText(2117644), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(2801), colWidth)
                            entries(ConstantTable2.ConstantHashValue(810)) = panel.FormatRaw(StringTable.GetText(2221307))
                            rowTop = ConstantTable2.ConstantHashValue(116)
                            stage = -17
                        ' The last step. It builds the final basic button and returns, which is
                        ' the only way out of this loop.
                        Case -156
                            entries(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171532), StringTable.GetText(2169163), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
                            Return
                        ' Any stage that matches no label resets stage to the seed. After the next
                        ' XOR the loop re-enters the same first step as on entry, provided the
                        ' seed call returns the same value. Starting over would run step -173
                        ' again and throw away everything written before it.
                        Case Else
                            stage = SampleSizeCalculator2.SelectConstant(81)
                    End Select
                Loop

            ' Second step-loop variant. It uses the Case 6 step bodies under different labels and
            ' with a different seed call and XOR key. Its opening text step calls BeginGroup
            ' instead of SetWrap, its FormatDefault step sets different margins, and some texts
            ' and fifth arguments differ. The only exit is the Return in step -159.
            Case 7
                caption = StringTable.GetText(2128409)
                ' These locals start at zero and are set in step -175 (envLeft, colWidth, rowTop)
                ' and step -165 (wrapOffset). Steps that read them depend on those steps having
                ' run first in this call.
                Dim envLeft As Integer
                Dim colWidth As Integer
                Dim rowTop As Integer
                Dim wrapOffset As Integer
                ' The starting stage comes from an outside call. Case Else makes the same call
                ' with the same argument to restart.
                Dim stage As Integer = TrialBoundsThree.GetCaseValue(94)
                Do
                    ' Same XOR-then-dispatch scheme as Case 6, with key 678 as K. A step that
                    ' should be followed by label L has to store L Xor K.
                    stage = stage Xor ConstantTable2.ConstantHashValue(678)
                    Select Case stage
                        ' Same content as Case 6 step -175, except that the raw text in slot 329
                        ' uses a different StringTable entry.
                        Case -179
                            entries(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(2126801), StringTable.GetText(2120872), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(4419))
                            entries(ConstantTable2.ConstantHashValue(107)) = panel.FormatPlain(StringTable.GetText(2120837))
                            entries(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(113), _RangeType), StringTable.GetText(2120945), StringTable.GetText(2186248), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2977))
                            entries(ConstantTable2.ConstantHashValue(116)) = panel.FormatPlain(StringTable.GetText(2121652))
                            entries(ConstantTable2.ConstantHashValue(329)) = panel.FormatRaw(StringTable.GetText(2220072))
                            stage = -28
                        ' A footer, a plain text, margins (keys 206 and 137) and two basic
                        ' buttons, matching Case 6 step -171.
                        Case -178
                            entries(ConstantTable2.ConstantHashValue(203)) = panel.MakeFooter(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(1000)) = panel.FormatPlain(StringTable.GetText(2184170))
                            panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2206801), StringTable.GetText(2178340), ConstantTable2.ConstantHashValue(4433), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2206914), StringTable.GetText(2207363), ConstantTable2.ConstantHashValue(4446), ConstantTable2.ConstantHashValue(223))
                            stage = -19
                        ' Three titles, then SetRowHeight with entry 0 so the following plain text
                        ' and later entries use that row height.
                        Case -177
                            entries(ConstantTable2.ConstantHashValue(1)) = panel.MakeTitle(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(18)) = panel.MakeTitle(StringTable.GetText(2196055), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(4)) = panel.MakeTitle(StringTable.GetText(2196044), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(1009)) = panel.FormatPlain(StringTable.GetText(2171646))
                            stage = -29
                        ' Matches Case 6 step -172, except that the typed button's fifth argument
                        ' is key 2832 instead of 2800.
                        Case -176
                            entries(ConstantTable2.ConstantHashValue(328)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(659), _RangeType), StringTable.GetText(2138677), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2983), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(110)) = panel.FormatRaw(StringTable.GetText(2133628))
                            entries(ConstantTable2.ConstantHashValue(213)) = panel.BuildToolButton(CType(ConstantTable2.ConstantHashValue(8), _ToolButton), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4208))
                            Dim loadsText As String = panel.LookupText(StringTable.GetText(2184099), "")
                            entries(ConstantTable2.ConstantHashValue(111)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2133579), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4426), ConstantTable2.ConstantHashValue(2832), loadsText, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -23
                        ' Sets the position locals that the nested-button steps read. Unlike Case
                        ' 6, the button in slot 198 uses text 2220956 and fifth argument key 2814.
                        Case -175
                            envLeft = ConstantTable2.ConstantHashValue(149)
                            colWidth = ConstantTable2.ConstantHashValue(212)
                            entries(ConstantTable2.ConstantHashValue(198)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2220956), StringTable.GetText(2117644), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(2814), colWidth)
                            entries(ConstantTable2.ConstantHashValue(810)) = panel.FormatRaw(StringTable.GetText(2221307))
                            rowTop = ConstantTable2.ConstantHashValue(116)
                            stage = -24
                        ' Plain texts, a typed button with width key 136, and the type-3 range
                        ' button in slot 9, matching Case 6 step -167.
                        Case -174
                            entries(ConstantTable2.ConstantHashValue(221)) = panel.FormatPlain(StringTable.GetText(2207490))
                            entries(ConstantTable2.ConstantHashValue(249)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2207596), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4444), ConstantTable2.ConstantHashValue(2805), "", ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetText(2126768))
                            entries(ConstantTable2.ConstantHashValue(238)) = panel.FormatPlain(StringTable.GetText(2126693))
                            entries(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(2126757), StringTable.GetText(2126748), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            stage = -8
                        ' Closes the indent level after the empty-text button and runs
                        ' LayoutDefault on the slots filled so far. Unlike Case 6, the next stage
                        ' here is a literal, so the following step is fixed by this file.
                        Case -173
                            entries(ConstantTable2.ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), "", StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
                            panel.Unindent()
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), entries, panel)
                            entries(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelA()
                            entries(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                            stage = -18
                        ' Range and typed buttons as in Case 6 step -168. The width colWidth plus
                        ' key 107 needs step -175 to have run.
                        Case -172
                            entries(ConstantTable2.ConstantHashValue(7)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(1))
                            entries(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2155037), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2816), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(1326)) = panel.FormatRaw(StringTable.GetText(2155314))
                            entries(ConstantTable2.ConstantHashValue(1358)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2148773), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4431), ConstantTable2.ConstantHashValue(2815), "", colWidth + ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetText(2148856), StringTable.GetText(2207547), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2802), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -32
                        ' Opens a group with BeginGroup, where Case 6 calls SetWrap with the first
                        ' two of these arguments, then builds the same three labels and opens an
                        ' indent level. As in Case 6, the three Indent calls (steps -171, -164,
                        ' -163) match three Unindent calls (steps -173, -160, -169).
                        Case -171
                            panel.BeginGroup(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309), ConstantTable2.ConstantHashValue(161))
                            entries(ConstantTable2.ConstantHashValue(245)) = panel.FormatPlain(StringTable.GetText(2148809))
                            entries(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelTextBasic(StringTable.GetText(2181432), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                            entries(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelTextSimple(StringTable.GetText(2181463), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), panel.LookupText(StringTable.GetText(2179584), ""))
                            panel.Indent()
                            stage = -26
                        ' Spaced button using wrapOffset, which is zero unless step -165 has run,
                        ' followed by the LayoutPanel pass with key 4445, new wrap settings, a
                        ' heading and margins.
                        Case -170
                            entries(ConstantTable2.ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(2171618), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), wrapOffset)
                            PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4445), entries, panel, ConstantTable2.ConstantHashValue(218))
                            panel.SetWrap(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(166)) = panel.TextHeadingE()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            stage = -22
                        ' Three nested buttons from envLeft and rowTop, the Unindent that closes
                        ' their level, and AddWraparound with entry 8, as in Case 6 step -158.
                        Case -169
                            entries(ConstantTable2.ConstantHashValue(248)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2222596), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4423), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(251)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2222779), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2792), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(214)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2223005), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2804), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            panel.Unindent()
                            entries(ConstantTable2.ConstantHashValue(61)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(8))
                            stage = -27
                        ' Five basic buttons identical to Case 6 step -160.
                        Case -168
                            entries(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2203132), StringTable.GetText(2203120), ConstantTable2.ConstantHashValue(4447), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2203095), StringTable.GetText(2203171), ConstantTable2.ConstantHashValue(4448), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2223770), StringTable.GetText(2223763), ConstantTable2.ConstantHashValue(4449), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126757), StringTable.GetText(2178499), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126801), StringTable.GetText(2178802), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            stage = -20
                        ' Five basic buttons identical to Case 6 step -163.
                        Case -167
                            entries(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178780), StringTable.GetText(2176472), ConstantTable2.ConstantHashValue(2681), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2162808), StringTable.GetText(2162958), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2163054), StringTable.GetText(2163054), ConstantTable2.ConstantHashValue(4239), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148944), StringTable.GetText(2163114), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                            entries(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171550), StringTable.GetText(2169104), ConstantTable2.ConstantHashValue(4437), ConstantTable2.ConstantHashValue(223))
                            stage = -44
                        ' Five titles as in Case 6 step -170. The next stage comes from an outside
                        ' call, so the following step cannot be read from this file.
                        Case -166
                            entries(ConstantTable2.ConstantHashValue(3)) = panel.MakeTitle(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(48)) = panel.MakeTitle(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(64)) = panel.MakeTitle(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(121)) = panel.MakeTitle(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(26)) = panel.MakeTitle(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = Support.ValueSource.SeedKey(90)
                        ' Same as Case 6 step -159, except that the margins are keys 206 and 206
                        ' here where Case 6 uses 141 and 206. Entries built in later steps
                        ' therefore get a different first margin.
                        Case -165
                            entries(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                            entries(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelB()
                            wrapOffset = ConstantTable2.ConstantHashValue(141)
                            entries(ConstantTable2.ConstantHashValue(309)) = panel.TextHeadingC()
                            panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                            stage = -17
                        ' Same as Case 6 step -166. The nested button it opens relies on rowTop
                        ' being set in step -175.
                        Case -164
                            entries(ConstantTable2.ConstantHashValue(118)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2133742), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2784), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            Dim portsText As String = panel.LookupText(StringTable.GetText(2207669), "")
                            entries(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2134014), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4427), ConstantTable2.ConstantHashValue(4428), portsText, colWidth)
                            panel.Indent()
                            entries(ConstantTable2.ConstantHashValue(12)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158324), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(4429), "", ConstantTable2.ConstantHashValue(1290), rowTop + ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(1))
                            stage = -43
                        ' Same as Case 6 step -164. It opens an indent level that a later step
                        ' closes.
                        Case -163
                            Dim linkText As String = panel.LookupText(StringTable.GetText(2208081), "")
                            entries(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2208151), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4421), ConstantTable2.ConstantHashValue(2789), linkText, colWidth)
                            panel.Indent()
                            entries(ConstantTable2.ConstantHashValue(8)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2208238), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(2975), "", ConstantTable2.ConstantHashValue(1290), rowTop + ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(1))
                            entries(ConstantTable2.ConstantHashValue(146)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2197910), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2790), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            stage = -30
                        ' The only step that replaces entries in this variant, so every step that
                        ' writes a slot must follow it. upperBound comes from key 158, which step
                        ' -165 also uses for FormatDefault.
                        Case -162
                            upperBound = ConstantTable2.ConstantHashValue(158)
                            ReDim entries(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                            panel.BeginSection(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                            Dim headerText As String = panel.LookupText(StringTable.GetText(2183729), "")
                            entries(ConstantTable2.ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4417), headerText, ConstantTable2.ConstantHashValue(338))
                            stage = -25
                        ' Five footers, the same as Case 6 step -161.
                        Case -161
                            entries(ConstantTable2.ConstantHashValue(24)) = panel.MakeFooter(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(164)) = panel.MakeFooter(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(65)) = panel.MakeFooter(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = -5
                        ' Four nested buttons from envLeft and rowTop, followed by the Unindent
                        ' that closes their level. It matches Case 6 step -174.
                        Case -160
                            entries(ConstantTable2.ConstantHashValue(258)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158303), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2813), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(170)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2155697), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4430), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(103)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154505), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2807), "", envLeft + ConstantTable2.ConstantHashValue(2), rowTop + ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(118))
                            entries(ConstantTable2.ConstantHashValue(101)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154972), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2843), "", envLeft, rowTop + ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(118))
                            panel.Unindent()
                            stage = -31
                        ' The last step. It builds the final basic button and returns, which is
                        ' the only exit from this loop.
                        Case -159
                            entries(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171532), StringTable.GetText(2169163), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))
                            Return
                        ' Resets stage to the seed, so the next pass re-enters at the first step,
                        ' provided the seed call returns the same value. Replaying steps would run
                        ' the ReDim in step -162 again and drop every slot written before it.
                        Case Else
                            stage = TrialBoundsThree.GetCaseValue(94)
                    End Select
                Loop

            ' Third straight-line variant. It writes the same slots as Case 0 in the same order
            ' and differs only in arguments: leftCol, buttonWidth used where Case 0 uses colWidth,
            ' the nested x and y offsets, two typed-button third arguments, some fifth arguments
            ' and three texts.
            Case 8
                caption = StringTable.GetText(2128409)
                upperBound = ConstantTable2.ConstantHashValue(309)
                ReDim entries(upperBound + ConstantTable2.ConstantHashValue(1) - 1)
                Dim top As Integer = ConstantTable2.ConstantHashValue(730)
                Dim buttonWidth As Integer = ConstantTable2.ConstantHashValue(338)
                panel.SetPageVisibility(top, ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                entries(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4417), panel.LookupText(StringTable.GetText(2125990), ""), buttonWidth)
                entries(ConstantTable2.ConstantHashValue(112)) = panel.FormatPlain(StringTable.GetText(2126219))
                entries(ConstantTable2.ConstantHashValue(10)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2126470), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4418), ConstantTable2.ConstantHashValue(2787), "", buttonWidth)
                entries(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(2126693))
                entries(ConstantTable2.ConstantHashValue(340)) = panel.FormatPlain(StringTable.GetText(2126768))
                entries(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetText(2126757), StringTable.GetText(2126748), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                entries(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetText(2126801), StringTable.GetText(2120872), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(4419))
                entries(ConstantTable2.ConstantHashValue(220)) = panel.FormatPlain(StringTable.GetText(2120837))
                entries(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetText(2120945), StringTable.GetText(2121001), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(2977))
                entries(ConstantTable2.ConstantHashValue(524)) = panel.FormatPlain(StringTable.GetText(2121652))
                ' This raw text differs from Case 0's entry for the same slot. The rest of the
                ' header rows above match Case 0 exactly.
                entries(ConstantTable2.ConstantHashValue(20)) = panel.FormatRaw(StringTable.GetText(2215733))
                ' leftCol comes from key 644. This variant declares no colWidth, so every width
                ' that Case 0 takes from colWidth is buttonWidth here.
                Dim leftCol As Integer = ConstantTable2.ConstantHashValue(644)
                ' Uses text 2215687, fifth argument key 2825 and width buttonWidth, where Case 0
                ' has 2117670, 4420 and colWidth.
                entries(ConstantTable2.ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2215687), StringTable.GetText(2117644), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(2825), buttonWidth)
                Dim linkText As String = panel.LookupText(StringTable.GetText(2117634), "")
                ' The third argument is entry 0 here, where Case 0 passes entry 1. The width is
                ' buttonWidth.
                entries(ConstantTable2.ConstantHashValue(356)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2117730), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4421), ConstantTable2.ConstantHashValue(2789), linkText, buttonWidth)
                panel.Indent()
                ' First button of the first nested group: x key 1958, y = top plus key 56, fifth
                ' argument key 4450. The pairs after it use top plus keys 115 and 136 and keep the
                ' same shared-coordinate pairing as Case 0.
                entries(ConstantTable2.ConstantHashValue(12)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117818), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(4450), "", ConstantTable2.ConstantHashValue(1958), top + ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(1))
                entries(ConstantTable2.ConstantHashValue(198)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117779), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2790), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(199)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117851), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4423), "", leftCol, top + ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(221)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2117980), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2792), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(249)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2118185), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2804), "", leftCol, top + ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(118))
                panel.Unindent()
                entries(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetText(2138677), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2983), "", ConstantTable2.ConstantHashValue(0), panel.CurrentTop + ConstantTable2.ConstantHashValue(67), panel.CurrentHeight - ConstantTable2.ConstantHashValue(67))
                ' As in Case 0 except that the third argument is entry 0 and the width is
                ' buttonWidth.
                entries(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2138633), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4424), ConstantTable2.ConstantHashValue(2788), panel.LookupText(StringTable.GetText(2138707), ""), buttonWidth)
                panel.Indent()
                ' The single nested button uses the same x key and y offset as the first buttons
                ' of the five-button groups in this variant, with fifth argument key 2817.
                entries(ConstantTable2.ConstantHashValue(7)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2138787), StringTable.GetText(2133058), ConstantTable2.ConstantHashValue(4425), ConstantTable2.ConstantHashValue(2817), "", ConstantTable2.ConstantHashValue(1958), top + ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(1))
                panel.Unindent()
                entries(ConstantTable2.ConstantHashValue(45)) = panel.FormatRaw(StringTable.GetText(2133628))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                Dim loadsText As String = panel.LookupText(StringTable.GetText(2133604), "")
                ' Fifth argument key 2832 instead of 2800, matching Case 7 rather than Case 0 and
                ' Case 6.
                entries(ConstantTable2.ConstantHashValue(138)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2133579), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4426), ConstantTable2.ConstantHashValue(2832), loadsText, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(328)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2133742), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2784), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Dim portsText As String = panel.LookupText(StringTable.GetText(2133926), "")
                ' The width is buttonWidth, so the second nested group follows the header width
                ' rather than a column width.
                entries(ConstantTable2.ConstantHashValue(329)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2134014), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4427), ConstantTable2.ConstantHashValue(4428), portsText, buttonWidth)
                panel.Indent()
                ' Second five-button group, with the same coordinates as the first group of this
                ' variant, so both groups use identical offsets from top.
                entries(ConstantTable2.ConstantHashValue(82)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158324), StringTable.GetText(2117785), ConstantTable2.ConstantHashValue(1525), ConstantTable2.ConstantHashValue(4429), "", ConstantTable2.ConstantHashValue(1958), top + ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(1))
                entries(ConstantTable2.ConstantHashValue(303)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2158303), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2813), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(335)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2155697), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(4430), "", leftCol, top + ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(336)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154505), StringTable.GetText(2117978), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2807), "", leftCol + ConstantTable2.ConstantHashValue(2), top + ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(118))
                entries(ConstantTable2.ConstantHashValue(80)) = panel.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2154972), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(4422), ConstantTable2.ConstantHashValue(2843), "", leftCol, top + ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(118))
                panel.Unindent()
                entries(ConstantTable2.ConstantHashValue(81)) = panel.AddWraparound(ConstantTable2.ConstantHashValue(1))
                ' Same key-67 shift from CurrentTop and CurrentHeight as in Case 0, read after the
                ' second group's Unindent.
                entries(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetText(2155037), StringTable.GetText(2117874), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2816), "", ConstantTable2.ConstantHashValue(0), panel.CurrentTop + ConstantTable2.ConstantHashValue(67), panel.CurrentHeight - ConstantTable2.ConstantHashValue(67))
                entries(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetText(2218173))
                ' The width is buttonWidth where Case 0 uses colWidth plus key 107.
                entries(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetText(2148773), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4431), ConstantTable2.ConstantHashValue(2815), "", buttonWidth, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetText(2148856), StringTable.GetText(2148825), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(2785))
                panel.SetWrap(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(209)) = panel.FormatPlain(StringTable.GetText(2148809))
                entries(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(2148885), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                entries(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                panel.Indent()
                entries(ConstantTable2.ConstantHashValue(109)) = panel.BuildList()
                panel.Unindent()
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                metrics.Width = ConstantTable2.ConstantHashValue(203)
                metrics.RightMargin = ConstantTable2.ConstantHashValue(204)
                metrics.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' Style entry 0, as in Case 0. From here to the end the calls match Case 0 one for
                ' one.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(0), metrics, entries, panel)
                entries(ConstantTable2.ConstantHashValue(634)) = panel.BuildLabelA()
                entries(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                entries(ConstantTable2.ConstantHashValue(309)) = panel.FormatDefault()
                entries(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                entries(ConstantTable2.ConstantHashValue(212)) = panel.TextHeadingC()
                entries(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetText(2148953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(149)) = panel.MakeTitle(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(111)) = panel.MakeTitle(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(118)) = panel.MakeTitle(StringTable.GetText(2171520), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(47)) = panel.FormatPlain(StringTable.GetText(2171646))
                entries(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetText(2171628), StringTable.GetText(2171618), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4432), entries, panel, ConstantTable2.ConstantHashValue(218))
                panel.SetWrap(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                entries(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(2126757), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(258)) = panel.MakeFooter(StringTable.GetText(2126801), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(170)) = panel.MakeFooter(StringTable.GetText(2148976), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(103)) = panel.MakeFooter(StringTable.GetText(2148944), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(16)) = panel.MakeFooter(StringTable.GetText(2171550), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(101)) = panel.MakeFooter(StringTable.GetText(2171532), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(2171669))
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                entries(ConstantTable2.ConstantHashValue(674)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178262), StringTable.GetText(2178340), ConstantTable2.ConstantHashValue(4433), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(104)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178458), StringTable.GetText(2178550), ConstantTable2.ConstantHashValue(4434), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(817)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126757), StringTable.GetText(2178499), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(816)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2126801), StringTable.GetText(2178802), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(768)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2178780), StringTable.GetText(2176472), ConstantTable2.ConstantHashValue(4435), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(420)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2162808), StringTable.GetText(2162958), ConstantTable2.ConstantHashValue(2912), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(499)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148976), StringTable.GetText(2163054), ConstantTable2.ConstantHashValue(4436), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(1000)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2148944), StringTable.GetText(2163114), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(631)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171550), StringTable.GetText(2169104), ConstantTable2.ConstantHashValue(4437), ConstantTable2.ConstantHashValue(223))
                ' Last statement of this variant. No code follows the Select, so reaching the end
                ' of the case ends the procedure, just as Return does in the other variants.
                entries(ConstantTable2.ConstantHashValue(338)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetText(2171532), StringTable.GetText(2169163), ConstantTable2.ConstantHashValue(2913), ConstantTable2.ConstantHashValue(223))

            ' ids one to four above the base match here and run no statements, so caption,
            ' upperBound, entries and panel keep whatever the caller passed in.
            Case 1, 2, 3, 4

            ' Any other difference, including negative ones, returns at once and leaves every
            ' ByRef argument as the caller passed it.
            Case Else
                Return
        End Select
    End Sub

End Module
