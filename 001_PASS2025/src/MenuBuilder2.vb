' Fills a menu description for one of several layouts. The caller passes a layout number in
' menuId, and BuildMenuEntries writes a title, an entry count and a string array whose slots hold
' the text returned by PanelState builder and format calls. Every slot index comes from
' ConstantTable2.ConstantHashValue, as do the sizes and most numeric arguments, some of them added
' to readings of state; displayed strings come from StringTable.GetString. Indent, saved page,
' margins and position all live in the PanelState passed ByRef, so the order of calls is part of
' the output. Three layouts run as straight lists, and two others run as loops whose next block
' comes from XOR-ing a literal with a table value.
Imports PASS_2025.Enums

''' <summary>
''' As a Module, its members are shared and need no instance. No module-level fields are declared,
''' so every value a call uses arrives through the parameters or from the two tables.
''' </summary>
Module MenuBuilder2

    ''' <summary>
    ''' All five parameters are ByRef. menuId is only read, through its copy in selector. The
    ''' layouts that do work write title and count, and they replace entries with ReDim, so the
    ''' caller receives the new array. Every Indent, SavePage, SetMargins and similar call changes
    ''' state, and those changes reach the caller's variable. Layouts that return at once leave
    ''' title, count and entries exactly as the caller passed them.
    ''' </summary>
    Public Sub BuildMenuEntries(ByRef menuId As Integer, ByRef title As String, ByRef count As Integer, ByRef entries As String(), ByRef state As PanelLayoutHelper.PanelState)
        ' combined and part1 to part3 start as Nothing, and only the block loop after End Select
        ' assigns them. The joins there read whatever earlier blocks left, so a part not yet
        ' assigned adds an empty piece to the joined text.
        Dim combined As String = Nothing, part1 As String = Nothing, part2 As String = Nothing, part3 As String = Nothing
        ' Block 181 fills sideStyle field by field, and only LayoutPanelB in block 190 reads it.
        ' Those values reach the layout only if block 181 has run before block 190.
        Dim sideStyle As PanelLayoutHelper.StyleMetrics
        Dim layout As PanelLayoutHelper.LayoutMetrics
        ' styleA serves Case 5 and styleB serves Case 4. Both get the same twelve fields from the
        ' same table indices. styleB also sets anmm, which styleA never assigns.
        Dim styleA As PanelLayoutHelper.StyleMetrics, styleB As PanelLayoutHelper.StyleMetrics
        ' offsetBase stays 0 until step -159 sets it. Step -162 adds it to a table value, so if
        ' -162 runs before -159 the offset is that table value alone.
        Dim offsetBase As Integer = 0
        Dim part4 As String
        ' selector is the only variable that reads menuId, so this method never changes the
        ' caller's value even though the parameter is ByRef.
        Dim selector As Integer = menuId
        Dim imageKey As String
        ' rowBase is Case 1's counterpart of offsetBase, and Case 1 assigns it before either use.
        ' stepCode drives the Case 0 step loop.
        Dim rowBase As Integer, stepCode As Integer
        ' The layout offset is selector minus ConstantHashValue(91), so Case k matches menuId
        ' equal to ConstantHashValue(91) plus k. Offsets 0, 1, 4 and 5 build a layout and return
        ' from inside their case. Offsets 2 and 3, and any other value, return at once with the
        ' outputs untouched. Offset 6 is the only one that reaches the code after End Select.
        Select Case selector - ConstantTable2.ConstantHashValue(91)
            ' Case 6 has no statements, and a Visual Basic case never falls into the next one.
            ' Control therefore jumps past End Select and continues into the block loop, which
            ' builds this layout.
            Case 6

            Case 5
                ' The title is set before the array exists. This string key is shared with Case 4
                ' and with the Case 6 path after End Select.
                title = StringTable.GetString(2582185)
                ' The table value stored in count is also used below as a slot index:
                ' entries(ConstantHashValue(98)) receives BuildLabelC. The slot that matches count
                ' is therefore written by this layout.
                count = ConstantTable2.ConstantHashValue(98)
                ' ReDim takes an upper bound, so the array holds count + ConstantHashValue(1)
                ' slots, indexed from 0 to that sum minus 1. Without Preserve, the array the
                ' caller passed is dropped. Every slot starts as Nothing and stays Nothing unless
                ' a builder below writes it.
                ReDim entries(count + ConstantTable2.ConstantHashValue(1) - 1)
                ' SetPageVisibility runs before any builder, so every entry below is produced
                ' under the page state it sets. The third argument is a Boolean made by comparing
                ' a table value with 0.
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' ComposeText, given an empty second argument, produces the cell text before
                ' FormatCellWithValue receives it. A change to ComposeText therefore changes this
                ' entry.
                entries(ConstantTable2.ConstantHashValue(2)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4727), state.ComposeText(StringTable.GetString(2637755), ""), ConstantTable2.ConstantHashValue(338))
                ' SavePage marks the state before the two positioned labels are built, and
                ' RestorePage returns from them afterwards. Moving a builder across these calls
                ' changes the state that builder sees.
                state.SavePage()
                entries(ConstantTable2.ConstantHashValue(20)) = state.BuildLabelPositioned(StringTable.GetString(2637768), ConstantTable2.ConstantHashValue(2319), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                entries(ConstantTable2.ConstantHashValue(21)) = state.BuildLabelPositioned(StringTable.GetString(2636388), ConstantTable2.ConstantHashValue(2319), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' This RestorePage closes the SavePage above. The second RestorePage, after the
                ' typed button, comes with no SavePage in between, so what it does is decided
                ' inside PanelState.
                state.RestorePage()
                ' This label is built after RestorePage, so it is made under whatever state that
                ' call leaves, not under the state the two positioned labels ran in.
                entries(ConstantTable2.ConstantHashValue(48)) = state.BuildLabelPositioned(StringTable.GetString(2636472), ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(316))
                ' imageKey is read only once, as the text handed to ComposeText in the typed
                ' button below.
                imageKey = StringTable.GetString(2633908)
                ' BuildTypedButton takes twelve arguments: an enum cast, a string, table numbers,
                ' and the ComposeText result of imageKey. CType from Integer to _ButtonType does
                ' not check the value, so a table value outside the enum's named members passes
                ' through as that number.
                entries(ConstantTable2.ConstantHashValue(1)) = state.BuildTypedButton(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2633864), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4728), ConstantTable2.ConstantHashValue(4729), state.ComposeText(imageKey, ""), ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(272), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0))
                state.RestorePage()
                ' The same two plain texts, with the same string keys and slots, open this section
                ' in Case 4 too.
                entries(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(2587463))
                entries(ConstantTable2.ConstantHashValue(12)) = state.FormatPlain(StringTable.GetString(2584723))
                ' BuildPairText takes two strings and two table numbers. In this slot, Case 4
                ' instead builds a range button with the same second string and the same two
                ' numbers.
                entries(ConstantTable2.ConstantHashValue(7)) = state.BuildPairText(StringTable.GetString(2633977), StringTable.GetString(2584814), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Each BuildRangeButton takes a _RangeType cast, two strings and two table
                ' numbers. Slots are fixed by their own table indexes, so reordering lines does
                ' not move entries, but it does change the state each entry is built under.
                entries(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(2584803), StringTable.GetString(2585021), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(616))
                entries(ConstantTable2.ConstantHashValue(8)) = state.FormatPlain(StringTable.GetString(2576234))
                entries(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetString(2634168), StringTable.GetString(2634157), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(4730))
                entries(ConstantTable2.ConstantHashValue(24)) = state.FormatPlain(StringTable.GetString(2634118))
                ' These four range buttons share the type value and the third number and differ in
                ' their strings and last number. The FormatPlain at slot ConstantHashValue(10)
                ' sits between the second and third of them in the call order.
                entries(ConstantTable2.ConstantHashValue(4)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(258), _RangeType), StringTable.GetString(2624699), StringTable.GetString(2624824), ConstantTable2.ConstantHashValue(4731), ConstantTable2.ConstantHashValue(3545))
                entries(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(258), _RangeType), StringTable.GetString(2625347), StringTable.GetString(2625449), ConstantTable2.ConstantHashValue(4731), ConstantTable2.ConstantHashValue(2128))
                entries(ConstantTable2.ConstantHashValue(10)) = state.FormatPlain(StringTable.GetString(2625443))
                entries(ConstantTable2.ConstantHashValue(64)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(258), _RangeType), StringTable.GetString(2625520), StringTable.GetString(2625510), ConstantTable2.ConstantHashValue(4731), ConstantTable2.ConstantHashValue(583))
                entries(ConstantTable2.ConstantHashValue(26)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(258), _RangeType), StringTable.GetString(2623538), StringTable.GetString(2625449), ConstantTable2.ConstantHashValue(4731), ConstantTable2.ConstantHashValue(597))
                entries(ConstantTable2.ConstantHashValue(113)) = state.FormatPlain(StringTable.GetString(2622552))
                ' The two buttons share the type, the second string and the third number. Only the
                ' first string and the last number tell them apart.
                entries(ConstantTable2.ConstantHashValue(18)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(984), _RangeType), StringTable.GetString(2622638), StringTable.GetString(2622906), ConstantTable2.ConstantHashValue(4732), ConstantTable2.ConstantHashValue(4733))
                entries(ConstantTable2.ConstantHashValue(3)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(984), _RangeType), StringTable.GetString(2650887), StringTable.GetString(2622906), ConstantTable2.ConstantHashValue(4732), ConstantTable2.ConstantHashValue(4734))
                entries(ConstantTable2.ConstantHashValue(19)) = state.FormatPlain(StringTable.GetString(2650974))
                ' Same pattern: one type and one second string, with a different first string and
                ' last number for each button.
                entries(ConstantTable2.ConstantHashValue(67)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(659), _RangeType), StringTable.GetString(2651050), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(4735), ConstantTable2.ConstantHashValue(598))
                entries(ConstantTable2.ConstantHashValue(31)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(659), _RangeType), StringTable.GetString(2651024), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(4735), ConstantTable2.ConstantHashValue(594))
                ' MoveTo receives the same table value for both arguments here. Case 4 passes two
                ' different values at the matching point.
                state.MoveTo(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' The entries after MoveTo are built at the position it sets. Case 4 repeats this
                ' plain text, basic label and BuildLabelForIndex call, and adds one more basic
                ' label between them.
                entries(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(2582306))
                entries(ConstantTable2.ConstantHashValue(107)) = state.BuildLabelTextBasic(StringTable.GetString(2582287), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex receives ConstantHashValue(109), the same table value that
                ' indexes the slot BuildLabelA fills just below.
                entries(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' In every layout, BuildLabelA is bracketed by Indent before and Unindent after. Move the three
                ' calls together.
                state.Indent()
                ' BuildLabelA takes no arguments, so its output depends only on the state that
                ' Indent leaves.
                entries(ConstantTable2.ConstantHashValue(109)) = state.BuildLabelA()
                state.Unindent()
                ' Only Width, RightMargin and RowHeight are assigned before LayoutWithStyle reads
                ' layout, and layout is used nowhere else.
                layout.Width = ConstantTable2.ConstantHashValue(203)
                layout.RightMargin = ConstantTable2.ConstantHashValue(204)
                layout.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' LayoutWithStyle receives the array and state after the first label group and
                ' before the titles. It sees the slots filled so far, and the builders below start
                ' from the state it leaves.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(0), layout, entries, state)
                ' This second BuildLabelA is outside the Indent bracket. Both calls take no
                ' arguments, so the two results differ only through the state around them.
                entries(ConstantTable2.ConstantHashValue(118)) = state.BuildLabelA()
                ' BuildLabelC's slot is the same table value that set count.
                entries(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                entries(ConstantTable2.ConstantHashValue(166)) = state.FormatDefault()
                entries(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                entries(ConstantTable2.ConstantHashValue(110)) = state.TextHeadingC()
                ' The five MakeTitle calls differ only in their string key; the other six
                ' arguments are the same table values. A change to one of those shared values has
                ' to be made in all five calls to keep the titles alike.
                entries(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(2584707), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(458)) = state.MakeTitle(StringTable.GetString(2584803), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(102)) = state.MakeTitle(StringTable.GetString(2641227), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(121)) = state.MakeTitle(StringTable.GetString(2641339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(2639753), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(213)) = state.FormatPlain(StringTable.GetString(2585808))
                ' The same BuildFullButtonHeight call, with the same keys and numbers, also
                ' appears in Case 4, step -151, Case 1 and block 177. Case 4 uses this same slot,
                ' and the others use ConstantHashValue(48).
                entries(ConstantTable2.ConstantHashValue(112)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(2585805), StringTable.GetString(2584741), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' styleA's fields are set one by one from table values, using the names as
                ' PanelLayoutHelper declares them. LayoutPanelA reads the whole set in the call
                ' below.
                styleA.anmd = ConstantTable2.ConstantHashValue(9)
                styleA.Gap1 = ConstantTable2.ConstantHashValue(248)
                styleA.anma = ConstantTable2.ConstantHashValue(251)
                styleA.anme = ConstantTable2.ConstantHashValue(214)
                styleA.Offset3 = ConstantTable2.ConstantHashValue(279)
                styleA.Tint2 = ConstantTable2.ConstantHashValue(356)
                styleA.anmr = ConstantTable2.ConstantHashValue(198)
                styleA.anms = ConstantTable2.ConstantHashValue(199)
                styleA.anmt = ConstantTable2.ConstantHashValue(221)
                styleA.anmb = ConstantTable2.ConstantHashValue(249)
                styleA.Gap4 = ConstantTable2.ConstantHashValue(1326)
                styleA.anml = ConstantTable2.ConstantHashValue(1358)
                ' LayoutPanelA runs after the titles and the full-height button. It gets a table
                ' number before the style and ConstantHashValue(85) after it; Case 4 passes
                ' different values in both places.
                PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(4736), styleA, entries, state, ConstantTable2.ConstantHashValue(85))
                ' Page visibility is set a second time before the footer section. The heading,
                ' footer and buttons below are built under this setting, not the one from the
                ' start of the case.
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(1) <> 0)
                entries(ConstantTable2.ConstantHashValue(108)) = state.TextHeadingE()
                ' SetMargins comes before MakeFooter, so the footer is placed within these
                ' margins. The same pair, ConstantHashValue(98) and ConstantHashValue(206), comes
                ' before the footer in Case 4, step -157 and Case 1.
                state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(2639844), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(114)) = state.FormatPlain(StringTable.GetString(2608605))
                ' SavePage marks the state before the margins change for the first group of
                ' buttons. RestorePage after that group returns to it before LayoutColumns sets up
                ' the rest.
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(1326), ConstantTable2.ConstantHashValue(309))
                ' All thirteen BuildButtonBasic calls in this case use the same type cast and the
                ' same last number. Each has its own two strings and a fourth argument that
                ' differs from every other call's.
                entries(ConstantTable2.ConstantHashValue(32)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2637848), StringTable.GetString(2637844), ConstantTable2.ConstantHashValue(4737), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(33)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2637831), StringTable.GetString(2637928), ConstantTable2.ConstantHashValue(4738), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(94)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2638776), StringTable.GetString(2638769), ConstantTable2.ConstantHashValue(4739), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(5)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2638762), StringTable.GetString(2665436), ConstantTable2.ConstantHashValue(4740), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(97)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2665410), StringTable.GetString(2663458), ConstantTable2.ConstantHashValue(4741), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(95)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2663030), StringTable.GetString(2663022), ConstantTable2.ConstantHashValue(4742), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(258)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2663100), StringTable.GetString(2663084), ConstantTable2.ConstantHashValue(4743), ConstantTable2.ConstantHashValue(223))
                state.RestorePage()
                ' LayoutColumns runs after the restore. The six buttons that follow are placed by
                ' it rather than by the margins set for the first group.
                state.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                entries(ConstantTable2.ConstantHashValue(170)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2663049), StringTable.GetString(2663054), ConstantTable2.ConstantHashValue(4744), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(103)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2584803), StringTable.GetString(2587463), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(101)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2578510), StringTable.GetString(2663161), ConstantTable2.ConstantHashValue(3201), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(206)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2584707), StringTable.GetString(2663152), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(648)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2663140), StringTable.GetString(2667440), ConstantTable2.ConstantHashValue(4745), ConstantTable2.ConstantHashValue(223))
                entries(ConstantTable2.ConstantHashValue(90)) = state.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2667419), StringTable.GetString(2667408), ConstantTable2.ConstantHashValue(4746), ConstantTable2.ConstantHashValue(223))
                ' Return ends the method, so nothing after End Select runs for this layout.
                Return
            Case 4
                ' Case 4 shares Case 5's title key and the table value for count, so both layouts
                ' produce arrays of the same length.
                title = StringTable.GetString(2582185)
                count = ConstantTable2.ConstantHashValue(98)
                ' Same sizing as Case 5: this array replaces the caller's and starts with every
                ' slot Nothing.
                ReDim entries(count + ConstantTable2.ConstantHashValue(1) - 1)
                ' Unlike Case 5, the first visibility value here is ConstantHashValue(708). The
                ' second and third arguments are the same.
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCell takes three arguments, one fewer than the FormatCellWithValue call
                ' Case 5 puts in this slot.
                entries(ConstantTable2.ConstantHashValue(2)) = state.FormatCell(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4747), state.ComposeText(StringTable.GetString(2667412), ""))
                entries(ConstantTable2.ConstantHashValue(64)) = state.FormatPlain(StringTable.GetString(2587503))
                ' BuildFullButtonSize takes a type cast, two strings and a single table number.
                entries(ConstantTable2.ConstantHashValue(26)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2667397), StringTable.GetString(2667505), ConstantTable2.ConstantHashValue(137))
                entries(ConstantTable2.ConstantHashValue(22)) = state.FormatPlain(StringTable.GetString(2587463))
                entries(ConstantTable2.ConstantHashValue(12)) = state.FormatPlain(StringTable.GetString(2584723))
                entries(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(2584707), StringTable.GetString(2584814), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                entries(ConstantTable2.ConstantHashValue(15)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(2584803), StringTable.GetString(2657329), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(616))
                entries(ConstantTable2.ConstantHashValue(8)) = state.FormatPlain(StringTable.GetString(2576234))
                ' This range button's type value, ConstantHashValue(458), differs from the one
                ' Case 5 uses in the same slot. Its strings and last number differ too.
                entries(ConstantTable2.ConstantHashValue(6)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(2657297), StringTable.GetString(2657381), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(4748))
                entries(ConstantTable2.ConstantHashValue(24)) = state.FormatPlain(StringTable.GetString(2657471))
                entries(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2657451), StringTable.GetString(2657422), ConstantTable2.ConstantHashValue(3285), ConstantTable2.ConstantHashValue(2632))
                ' BuildLabelPlain takes only a string. It comes just before the indented pair of
                ' suffix labels.
                entries(ConstantTable2.ConstantHashValue(10)) = state.BuildLabelPlain(StringTable.GetString(2680242))
                ' Indent and Unindent bracket the two BuildLabelWithSuffix calls. The range button after
                ' them is built after Unindent.
                state.Indent()
                ' BuildLabelWithSuffix takes a main string, a table number, a second number, a
                ' suffix string and a last number. The two calls differ in the second argument,
                ' ConstantHashValue(1) against ConstantHashValue(0), and in their strings and last
                ' number.
                entries(ConstantTable2.ConstantHashValue(113)) = state.BuildLabelWithSuffix(StringTable.GetString(2680203), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2107), StringTable.GetString(2680354), ConstantTable2.ConstantHashValue(169))
                entries(ConstantTable2.ConstantHashValue(19)) = state.BuildLabelWithSuffix(StringTable.GetString(2683734), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2107), StringTable.GetString(2683828), ConstantTable2.ConstantHashValue(264))
                state.Unindent()
                entries(ConstantTable2.ConstantHashValue(3)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(339), _RangeType), StringTable.GetString(2683777), StringTable.GetString(2675911), ConstantTable2.ConstantHashValue(3288), ConstantTable2.ConstantHashValue(2109))
                ' A second Indent/Unindent pair wraps a single range button.
                state.Indent()
                entries(ConstantTable2.ConstantHashValue(31)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2676023), StringTable.GetString(2675995), ConstantTable2.ConstantHashValue(4749), ConstantTable2.ConstantHashValue(4750))
                state.Unindent()
                ' This range button comes after the second bracket closes and before MoveTo, so it
                ' is built at the position left by the entries above.
                entries(ConstantTable2.ConstantHashValue(18)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1495), _RangeType), StringTable.GetString(2675988), StringTable.GetString(2676076), ConstantTable2.ConstantHashValue(4751), ConstantTable2.ConstantHashValue(2111))
                ' MoveTo takes two different table values here, unlike the matching call in Case 5.
                state.MoveTo(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(23)) = state.FormatPlain(StringTable.GetString(2582306))
                entries(ConstantTable2.ConstantHashValue(107)) = state.BuildLabelTextBasic(StringTable.GetString(2582287), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Case 4 adds this second basic label, with its own string key and last number.
                ' Case 5 uses slot ConstantHashValue(114) for its plain text after the footer
                ' instead.
                entries(ConstantTable2.ConstantHashValue(114)) = state.BuildLabelTextBasic(StringTable.GetString(2703349), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(305))
                entries(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                state.Indent()
                entries(ConstantTable2.ConstantHashValue(109)) = state.BuildLabelA()
                state.Unindent()
                ' Case 4 has no LayoutWithStyle between the bracket and this label, unlike Case 5,
                ' so the labels below follow BuildLabelA directly.
                entries(ConstantTable2.ConstantHashValue(118)) = state.BuildLabelA()
                entries(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                entries(ConstantTable2.ConstantHashValue(166)) = state.FormatDefault()
                entries(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                entries(ConstantTable2.ConstantHashValue(110)) = state.TextHeadingC()
                ' Case 4 builds two titles where Case 5 builds five. The six numeric arguments
                ' they share are the same.
                entries(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(2639844), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(2703335), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(213)) = state.FormatPlain(StringTable.GetString(2585808))
                entries(ConstantTable2.ConstantHashValue(112)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(2585805), StringTable.GetString(2584741), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                styleB.anmd = ConstantTable2.ConstantHashValue(9)
                styleB.Gap1 = ConstantTable2.ConstantHashValue(248)
                styleB.anma = ConstantTable2.ConstantHashValue(251)
                styleB.anme = ConstantTable2.ConstantHashValue(214)
                styleB.Offset3 = ConstantTable2.ConstantHashValue(279)
                styleB.Tint2 = ConstantTable2.ConstantHashValue(356)
                styleB.anmr = ConstantTable2.ConstantHashValue(198)
                styleB.anms = ConstantTable2.ConstantHashValue(199)
                styleB.anmt = ConstantTable2.ConstantHashValue(221)
                styleB.anmb = ConstantTable2.ConstantHashValue(249)
                styleB.Gap4 = ConstantTable2.ConstantHashValue(1326)
                styleB.anml = ConstantTable2.ConstantHashValue(1358)
                ' anmm is set only in styleB, so LayoutPanelA receives a table-supplied anmm only
                ' for Case 4.
                styleB.anmm = ConstantTable2.ConstantHashValue(644)
                ' LayoutPanelA gets the table values at indices 4752 and 218 here, where Case 5
                ' passes those at 4736 and 85.
                PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(4752), styleB, entries, state, ConstantTable2.ConstantHashValue(218))
                ' Case 4 calls MoveTo here where Case 5 calls SetPageVisibility with the same two
                ' table values.
                state.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                ' TextHeadingE's result goes to slot ConstantHashValue(90) here, while Case 5 puts
                ' it in ConstantHashValue(108). In Case 5, slot 90 holds the last basic button
                ' instead.
                entries(ConstantTable2.ConstantHashValue(90)) = state.TextHeadingE()
                state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(2639844), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This plain text has the same key as Case 5's. It goes to slot
                ' ConstantHashValue(91) because slot ConstantHashValue(114) already holds the
                ' second basic label.
                entries(ConstantTable2.ConstantHashValue(91)) = state.FormatPlain(StringTable.GetString(2608605))
                ' After SavePage, the four buttons below are built under the margins set next.
                ' RestorePage comes before LayoutColumns sets up the last three.
                state.SavePage()
                ' The first margin value here is ConstantHashValue(37), not Case 5's
                ' ConstantHashValue(1326). The second value is the same.
                state.SetMargins(ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(309))
                ' BuildFullButtonBasic takes only a type and two strings. Its placement therefore
                ' comes entirely from the margins or columns in effect when it is called.
                entries(ConstantTable2.ConstantHashValue(32)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2701614), StringTable.GetString(2637848))
                entries(ConstantTable2.ConstantHashValue(5)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2701599), StringTable.GetString(2701693))
                entries(ConstantTable2.ConstantHashValue(94)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2701649), StringTable.GetString(2676023))
                entries(ConstantTable2.ConstantHashValue(97)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2701755), StringTable.GetString(2584803))
                state.RestorePage()
                ' LayoutColumns uses different table values from Case 5's call. The three buttons
                ' after it are placed under this setup.
                state.LayoutColumns(ConstantTable2.ConstantHashValue(657), ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
                entries(ConstantTable2.ConstantHashValue(95)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2701850), StringTable.GetString(2578510))
                entries(ConstantTable2.ConstantHashValue(258)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2578664), StringTable.GetString(2584707))
                entries(ConstantTable2.ConstantHashValue(33)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2701955), StringTable.GetString(2702057))
                ' Return ends Case 4 before the code after End Select.
                Return
            Case 0
                ' Case 0's title has its own key. The step loop builds everything else, and only
                ' step -154 replaces the array. Slots written by steps that run before -154 go
                ' into the caller's array, and that ReDim drops them.
                title = StringTable.GetString(2700379)
                ' The starting code comes from ShapeFrm2.ComputeSelectorCode(125), so the first
                ' step to run is decided outside this module.
                stepCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(125)
                ' The loop has no exit test and ends only through the Return in step -150. Each
                ' step ends by setting stepCode to a literal, and the next pass turns that literal
                ' into the following step's label.
                Do
                    ' XOR with the same value twice gives back the original value. A literal L set
                    ' by a step therefore leads to the step labelled L Xor ConstantHashValue(191).
                    ' For example, the -29 set at the end of step -172 selects the step whose
                    ' label equals -29 Xor that table value.
                    stepCode = stepCode Xor ConstantTable2.ConstantHashValue(191)
                    ' There is one step for each label from -172 to -150. Any code outside that
                    ' range goes to Case Else.
                    Select Case stepCode
                        ' This step alternates Unindent and Indent around each builder. The two
                        ' button-height entries are built after Unindent and the range text after
                        ' Indent.
                        Case -172
                            state.Unindent()
                            entries(ConstantTable2.ConstantHashValue(218)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2700454), StringTable.GetString(2700433), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(147))
                            state.Indent()
                            ' BuildRangeButtonText takes nine arguments: a type, two strings, two
                            ' numbers, an empty string and three more numbers. Here the last two
                            ' are fixed table values, while step -164 computes them from state.
                            entries(ConstantTable2.ConstantHashValue(238)) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2700966), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(2004), ConstantTable2.ConstantHashValue(2660), "", ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(810))
                            state.Unindent()
                            entries(ConstantTable2.ConstantHashValue(49)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2700930), StringTable.GetString(2701172), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(147))
                            state.Indent()
                            ' -29, once XOR-ed at the top of the loop, names the next step.
                            ' Changing any of these literals reroutes the rest of the sequence.
                            stepCode = -29
                        Case -171
                            ' This step sets page visibility again, so the entries it builds use
                            ' that setting whatever the earlier steps did.
                            state.SetPageVisibility(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            entries(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetString(2701139))
                            entries(ConstantTable2.ConstantHashValue(264)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2701219), StringTable.GetString(2701204))
                            ' SavePage is still open when this step ends. It is closed by a
                            ' RestorePage in whichever later step runs first, such as -167 or
                            ' -155, so step order decides which entries fall between the save and
                            ' the restore.
                            state.SavePage()
                            ' FormatRaw takes a single string, like FormatPlain, but it is a
                            ' separate builder, and the two are not interchangeable here.
                            entries(ConstantTable2.ConstantHashValue(748)) = state.FormatRaw(StringTable.GetString(2699309))
                            entries(ConstantTable2.ConstantHashValue(749)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2699369), StringTable.GetString(2622906), ConstantTable2.ConstantHashValue(1997), ConstantTable2.ConstantHashValue(2911))
                            entries(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(2699333), StringTable.GetString(2717187), ConstantTable2.ConstantHashValue(1998), ConstantTable2.ConstantHashValue(4025))
                            stepCode = -19
                        Case -170
                            ' The range button in this step reuses the type ConstantHashValue(1),
                            ' the second string key and the third number that step -171 uses for
                            ' its first range button.
                            entries(ConstantTable2.ConstantHashValue(7)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2717191), StringTable.GetString(2717283))
                            entries(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2717369), StringTable.GetString(2717187), ConstantTable2.ConstantHashValue(1997), ConstantTable2.ConstantHashValue(2654))
                            ' The raw text entry is followed by a plain label and a label whose
                            ' height comes from a table value inside an Indent/Unindent pair.
                            entries(ConstantTable2.ConstantHashValue(297)) = state.FormatRaw(StringTable.GetString(2717328))
                            entries(ConstantTable2.ConstantHashValue(298)) = state.BuildLabelPlain(StringTable.GetString(2717404))
                            state.Indent()
                            entries(ConstantTable2.ConstantHashValue(520)) = state.BuildLabelWithHeight(StringTable.GetString(2710803), ConstantTable2.ConstantHashValue(328))
                            state.Unindent()
                            stepCode = -20
                        Case -169
                            entries(ConstantTable2.ConstantHashValue(261)) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2711034), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(2004), ConstantTable2.ConstantHashValue(2660), "", ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(810))
                            state.Unindent()
                            ' MoveTo follows Unindent in this step. The plain text and the two labels
                            ' after SavePage are built under both calls.
                            state.MoveTo(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(160))
                            entries(ConstantTable2.ConstantHashValue(287)) = state.FormatPlain(StringTable.GetString(2711099))
                            state.SavePage()
                            ' The two basic labels share both numeric arguments and differ only in
                            ' their string.
                            entries(ConstantTable2.ConstantHashValue(109)) = state.BuildLabelTextBasic(StringTable.GetString(2711089), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4023))
                            entries(ConstantTable2.ConstantHashValue(271)) = state.BuildLabelTextBasic(StringTable.GetString(2711377), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4023))
                            stepCode = -44
                        Case -168
                            ' Two pairs of a button-height entry and a range text alternate with
                            ' Indent and Unindent. The step ends with the last Indent still open,
                            ' so the next step starts indented.
                            entries(ConstantTable2.ConstantHashValue(526)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2711372), StringTable.GetString(2709561), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(147))
                            state.Indent()
                            entries(ConstantTable2.ConstantHashValue(117)) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2709524), StringTable.GetString(2717187), ConstantTable2.ConstantHashValue(1998), ConstantTable2.ConstantHashValue(2660), "", ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(810))
                            state.Unindent()
                            entries(ConstantTable2.ConstantHashValue(527)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2709667), StringTable.GetString(2709651), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(147))
                            state.Indent()
                            entries(ConstantTable2.ConstantHashValue(233)) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2709747), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(2004), ConstantTable2.ConstantHashValue(2660), "", ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(810))
                            stepCode = -32
                        Case -167
                            ' This step begins by restoring the page, so its entries are built
                            ' under whatever state an earlier SavePage recorded.
                            state.RestorePage()
                            entries(ConstantTable2.ConstantHashValue(654)) = state.FormatRaw(StringTable.GetString(2709835))
                            entries(ConstantTable2.ConstantHashValue(2)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2709911), StringTable.GetString(2710013))
                            entries(ConstantTable2.ConstantHashValue(11)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(2709973), StringTable.GetString(2622906), ConstantTable2.ConstantHashValue(1997), ConstantTable2.ConstantHashValue(4049))
                            entries(ConstantTable2.ConstantHashValue(152)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(2710297), StringTable.GetString(2710408), ConstantTable2.ConstantHashValue(1985), ConstantTable2.ConstantHashValue(4050))
                            ' This full-size button uses type ConstantHashValue(213), the type
                            ' step -171's first button uses, and a single table number for its
                            ' size.
                            entries(ConstantTable2.ConstantHashValue(547)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2710411), StringTable.GetString(2710407), ConstantTable2.ConstantHashValue(85))
                            entries(ConstantTable2.ConstantHashValue(562)) = state.FormatRaw(StringTable.GetString(2730051))
                            stepCode = -30
                        Case -166
                            entries(ConstantTable2.ConstantHashValue(108)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2730210), StringTable.GetString(2730758))
                            ' This MoveTo pair also appears in block 170 of the Case 6 loop and in
                            ' Case 1. The plain text and first basic label after it match block
                            ' 170's in key, arguments and slot.
                            state.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                            entries(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetString(2582306))
                            entries(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(2582287), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            ' This label passes ConstantHashValue(0) where Case 1's matching call
                            ' passes ConstantHashValue(1). The string and the last number are the
                            ' same.
                            entries(ConstantTable2.ConstantHashValue(52)) = state.BuildLabelTextBasic(StringTable.GetString(2730937), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(207))
                            ' The offset is read from state.CurrentHeight at the moment of the call. It
                            ' depends on every state call made by steps that ran before this one.
                            entries(ConstantTable2.ConstantHashValue(806)) = state.BuildLabelTextOffset(StringTable.GetString(2730894), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207), state.CurrentHeight + ConstantTable2.ConstantHashValue(65))
                            ' BuildLabelForIndex receives ConstantHashValue(16), the slot that
                            ' step -153 fills with BuildLabelA.
                            entries(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                            stepCode = -45
                        Case -165
                            ' TextHeadingC opens the title group, and SetMargins follows it so the
                            ' four titles are placed within those margins. Case 1 makes the same
                            ' calls with a different first margin value.
                            entries(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                            state.SetMargins(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(206))
                            entries(ConstantTable2.ConstantHashValue(194)) = state.MakeTitle(StringTable.GetString(2728973), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(2729040), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(530)) = state.MakeTitle(StringTable.GetString(2729115), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(2729103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetString(2585808))
                            stepCode = -35
                        Case -164
                            ' This label's offset is a fixed table value, unlike the offsets
                            ' computed from state in steps -166 and -164.
                            entries(ConstantTable2.ConstantHashValue(332)) = state.BuildLabelTextOffset(StringTable.GetString(2729160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4023), ConstantTable2.ConstantHashValue(765))
                            ' RestoreBackup receives the same Boolean, built from
                            ' ConstantHashValue(1), that BackupPage receives in step -160.
                            state.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            entries(ConstantTable2.ConstantHashValue(664)) = state.FormatRaw(StringTable.GetString(2729257))
                            ' The full-size button after the raw text uses the same type as the
                            ' other type-213 buttons in this loop, with ConstantHashValue(218) as
                            ' its size.
                            entries(ConstantTable2.ConstantHashValue(519)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2728731), StringTable.GetString(2728727), ConstantTable2.ConstantHashValue(218))
                            ' Two values come from state at call time: CurrentHeight plus
                            ' ConstantHashValue(4), and RowSpacing minus the same table value.
                            entries(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(83), _RangeType), StringTable.GetString(2728806), StringTable.GetString(2728880), ConstantTable2.ConstantHashValue(1993), ConstantTable2.ConstantHashValue(3963), "", ConstantTable2.ConstantHashValue(0), state.CurrentHeight + ConstantTable2.ConstantHashValue(4), state.RowSpacing - ConstantTable2.ConstantHashValue(4))
                            state.Indent()
                            ' This builder follows Indent, so it runs under the state that Indent
                            ' leaves, unlike the range text before it.
                            entries(ConstantTable2.ConstantHashValue(72)) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2729103), StringTable.GetString(2735120), ConstantTable2.ConstantHashValue(1994), ConstantTable2.ConstantHashValue(880), "", ConstantTable2.ConstantHashValue(0), state.CurrentHeight + ConstantTable2.ConstantHashValue(4), state.RowSpacing - ConstantTable2.ConstantHashValue(4))
                            stepCode = -36
                        Case -163
                            ' These calls also open Case 1 after its first four entries, with the
                            ' same keys, arguments and slots.
                            entries(ConstantTable2.ConstantHashValue(529)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735115), StringTable.GetString(2735240), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetString(2735346))
                            ' SavePage and SaveMargins are taken together. This step calls only
                            ' RestorePage at its end, and RestoreMargins is called in step -156.
                            state.SavePage()
                            state.SaveMargins()
                            entries(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735308), StringTable.GetString(2735399), ConstantTable2.ConstantHashValue(158))
                            entries(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735486), StringTable.GetString(2735445), ConstantTable2.ConstantHashValue(158))
                            state.RestorePage()
                            stepCode = -48
                        Case -162
                            ' offsetBase is 0 unless step -159 ran earlier in this visit, so this
                            ' offset is ConstantHashValue(525) alone or that value plus
                            ' ConstantHashValue(136). Case 1's matching call uses rowBase, which
                            ' is set just before it.
                            entries(ConstantTable2.ConstantHashValue(69)) = state.BuildLabelTextOffset(StringTable.GetString(2735532), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1273), offsetBase + ConstantTable2.ConstantHashValue(525))
                            ' Unindent comes right after the label, so the plain text and plain
                            ' label that follow are built under the state it leaves.
                            state.Unindent()
                            entries(ConstantTable2.ConstantHashValue(278)) = state.FormatPlain(StringTable.GetString(2735516))
                            entries(ConstantTable2.ConstantHashValue(67)) = state.BuildLabelPlain(StringTable.GetString(2735594))
                            state.Indent()
                            ' The height is CurrentHeight + RowSpacing - ConstantHashValue(12), read at call
                            ' time. It moves with any earlier state change to either member.
                            entries(ConstantTable2.ConstantHashValue(458)) = state.BuildLabelWithHeight(StringTable.GetString(2735563), state.CurrentHeight + state.RowSpacing - ConstantTable2.ConstantHashValue(12))
                            state.Unindent()
                            stepCode = -41
                        Case -161
                            ' SetMargins comes first so the six basic buttons are placed within
                            ' these margins. Case 1 repeats these margin values and five of these
                            ' buttons.
                            state.SetMargins(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735660), StringTable.GetString(2637848))
                            entries(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735631), StringTable.GetString(2735801))
                            entries(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735790), StringTable.GetString(2735753))
                            entries(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735836), StringTable.GetString(2735399))
                            entries(ConstantTable2.ConstantHashValue(127)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2736072), StringTable.GetString(2735445))
                            entries(ConstantTable2.ConstantHashValue(2049)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2734260), StringTable.GetString(2709973))
                            stepCode = -47
                        Case -160
                            ' This basic label is built before BackupPage, so it is not affected
                            ' by the backup or restore that follow.
                            entries(ConstantTable2.ConstantHashValue(636)) = state.BuildLabelTextBasic(StringTable.GetString(2734228), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4023))
                            ' BackupPage runs before RestorePage. The two offset labels after them
                            ' are built under whatever state that restore produces.
                            state.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            state.RestorePage()
                            entries(ConstantTable2.ConstantHashValue(61)) = state.BuildLabelTextOffset(StringTable.GetString(2734298), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4023), ConstantTable2.ConstantHashValue(708))
                            entries(ConstantTable2.ConstantHashValue(773)) = state.BuildLabelTextOffset(StringTable.GetString(2734712), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4023), ConstantTable2.ConstantHashValue(708))
                            ' A second RestorePage comes after the two offset labels, so the last
                            ' label can be built under a different state from those two.
                            state.RestorePage()
                            entries(ConstantTable2.ConstantHashValue(739)) = state.BuildLabelTextOffset(StringTable.GetString(2734934), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4023), ConstantTable2.ConstantHashValue(765))
                            stepCode = -24
                        Case -159
                            ' The offset here is a fixed table value. offsetBase is only set a few
                            ' calls later in this step.
                            entries(ConstantTable2.ConstantHashValue(88)) = state.BuildLabelTextOffset(StringTable.GetString(2735532), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                            state.Unindent()
                            state.RestorePage()
                            ' offsetBase is set here and read by the two calls below and by step
                            ' -162. The label offset is offsetBase plus ConstantHashValue(65), and
                            ' the indexed button gets offsetBase plus ConstantHashValue(111).
                            offsetBase = ConstantTable2.ConstantHashValue(136)
                            entries(ConstantTable2.ConstantHashValue(62)) = state.BuildLabelTextOffset(StringTable.GetString(2733112), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3374), offsetBase + ConstantTable2.ConstantHashValue(65))
                            entries(ConstantTable2.ConstantHashValue(124)) = state.BuildPlainButtonIndexed(offsetBase + ConstantTable2.ConstantHashValue(111))
                            ' The step ends with this Indent still open, so the next step's first
                            ' builder runs under it.
                            state.Indent()
                            stepCode = -22
                        Case -158
                            entries(ConstantTable2.ConstantHashValue(805)) = state.FormatRaw(StringTable.GetString(2723166))
                            ' The two button-height entries differ in their fifth argument,
                            ' ConstantHashValue(0) against ConstantHashValue(271), and the second
                            ' is built inside an Indent.
                            entries(ConstantTable2.ConstantHashValue(471)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2723298), StringTable.GetString(2580544), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(107))
                            state.Indent()
                            entries(ConstantTable2.ConstantHashValue(528)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2723443), StringTable.GetString(2723396), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(107))
                            state.Unindent()
                            ' MoveTo follows Unindent. The plain text after it is built under both
                            ' calls.
                            state.MoveTo(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(149))
                            entries(ConstantTable2.ConstantHashValue(268)) = state.FormatPlain(StringTable.GetString(2726503))
                            stepCode = -18
                        Case -157
                            ' Both buttons use type ConstantHashValue(1). Case 1 fills the same
                            ' two slots with buttons that share their second strings but have
                            ' different first strings.
                            entries(ConstantTable2.ConstantHashValue(86)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2724421), StringTable.GetString(2724600))
                            entries(ConstantTable2.ConstantHashValue(87)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2724544), StringTable.GetString(2747867))
                            ' TextHeadingE, SetMargins, MakeFooter, FormatPlain and SavePage come
                            ' in the same order here as in Cases 5 and 1.
                            entries(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                            state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                            entries(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(2639844), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            entries(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(2608605))
                            ' SavePage ends this step and is still open; a RestorePage in a later
                            ' step closes it.
                            state.SavePage()
                            stepCode = -21
                        Case -156
                            ' RestoreMargins returns to the margins saved by SaveMargins in step
                            ' -163. Its effect therefore depends on whether step -163 ran earlier
                            ' in this visit.
                            state.RestoreMargins()
                            entries(ConstantTable2.ConstantHashValue(24)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2748216), StringTable.GetString(2748163), ConstantTable2.ConstantHashValue(158))
                            entries(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(83), _RangeType), StringTable.GetString(2748257), StringTable.GetString(2748233), ConstantTable2.ConstantHashValue(2003), ConstantTable2.ConstantHashValue(2899))
                            entries(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetString(2576234))
                            ' This range button uses type ConstantHashValue(102) and the first
                            ' string key that Case 5 uses in its range button at slot
                            ' ConstantHashValue(6).
                            entries(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(102), _RangeType), StringTable.GetString(2634168), StringTable.GetString(2748343), ConstantTable2.ConstantHashValue(1985), ConstantTable2.ConstantHashValue(4753))
                            ' The BuildLabelForIndex result is stored as an entry like the builder results.
                            entries(ConstantTable2.ConstantHashValue(147)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(65))
                            ' Case 1 makes this call at the same slot with a different string key,
                            ' and the height is computed the same way.
                            entries(ConstantTable2.ConstantHashValue(454)) = state.BuildLabelWithHeight(StringTable.GetString(2748297), state.CurrentHeight + ConstantTable2.ConstantHashValue(107))
                            stepCode = -31
                        Case -155
                            state.RestorePage()
                            ' LayoutColumns comes after RestorePage, so the five buttons are
                            ' placed by it. Case 1 makes the same LayoutColumns call before its
                            ' last five buttons.
                            state.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(173))
                            entries(ConstantTable2.ConstantHashValue(1533)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2744777), StringTable.GetString(2717369))
                            entries(ConstantTable2.ConstantHashValue(1539)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2738668), StringTable.GetString(2728806))
                            entries(ConstantTable2.ConstantHashValue(126)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2738730), StringTable.GetString(2729103))
                            entries(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2738820), StringTable.GetString(2742656))
                            entries(ConstantTable2.ConstantHashValue(741)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2742831), StringTable.GetString(2743004))
                            stepCode = -34
                        Case -154
                            ' count and the array are replaced inside the loop. The final array
                            ' holds only what this step and the steps run after it write.
                            count = ConstantTable2.ConstantHashValue(69)
                            ReDim entries(count + ConstantTable2.ConstantHashValue(1) - 1)
                            ' These five calls open Case 1 in the same order, with the same
                            ' arguments and slots.
                            state.SetPageVisibility(ConstantTable2.ConstantHashValue(60), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            entries(ConstantTable2.ConstantHashValue(1)) = state.FormatCellSimple(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1793), ConstantTable2.ConstantHashValue(4024), state.ComposeText(StringTable.GetString(2743074), ""))
                            entries(ConstantTable2.ConstantHashValue(299)) = state.FormatPlain(StringTable.GetString(2743130))
                            entries(ConstantTable2.ConstantHashValue(236)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2762077), StringTable.GetString(2762204), ConstantTable2.ConstantHashValue(137))
                            entries(ConstantTable2.ConstantHashValue(21)) = state.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2762268), StringTable.GetString(2762397), ConstantTable2.ConstantHashValue(1697), ConstantTable2.ConstantHashValue(1698), ConstantTable2.ConstantHashValue(137))
                            stepCode = -23
                        Case -153
                            state.Indent()
                            ' This is the same Indent, BuildLabelA, Unindent bracket as the other layouts.
                            entries(ConstantTable2.ConstantHashValue(16)) = state.BuildLabelA()
                            state.Unindent()
                            ' The second BuildLabelA uses slot ConstantHashValue(208), as Case 1
                            ' does, where Cases 5 and 4 use ConstantHashValue(118).
                            entries(ConstantTable2.ConstantHashValue(208)) = state.BuildLabelA()
                            entries(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                            ' FormatDefault and BuildLabelB take no arguments, so these entries
                            ' depend only on the state at this point.
                            entries(ConstantTable2.ConstantHashValue(123)) = state.FormatDefault()
                            entries(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                            stepCode = -17
                        Case -152
                            ' The step begins with an Unindent that closes an Indent left open by
                            ' an earlier step.
                            state.Unindent()
                            entries(ConstantTable2.ConstantHashValue(747)) = state.FormatRaw(StringTable.GetString(2762513))
                            entries(ConstantTable2.ConstantHashValue(474)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2762569), StringTable.GetString(2762679), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(107))
                            state.Indent()
                            entries(ConstantTable2.ConstantHashValue(657)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2760834), StringTable.GetString(2767087), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(107))
                            ' The third button-height entry uses different table values in its
                            ' last two arguments: ConstantHashValue(42) and
                            ' ConstantHashValue(147).
                            entries(ConstantTable2.ConstantHashValue(448)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2766375), StringTable.GetString(2766511), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(147))
                            state.Unindent()
                            stepCode = -42
                        Case -151
                            entries(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(2585805), StringTable.GetString(2584741), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            ' MoveTo, the plain text and then SavePage come first, so the basic
                            ' label and the indexed button below are built after the save.
                            state.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(71))
                            entries(ConstantTable2.ConstantHashValue(300)) = state.FormatPlain(StringTable.GetString(2765361))
                            state.SavePage()
                            entries(ConstantTable2.ConstantHashValue(31)) = state.BuildLabelTextBasic(StringTable.GetString(2765531), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3374))
                            ' BuildIndexedButtonBasic takes no arguments, so the button it returns
                            ' depends on state alone.
                            entries(ConstantTable2.ConstantHashValue(68)) = state.BuildIndexedButtonBasic()
                            ' The step ends with this Indent still open, so the next step's first
                            ' builder runs under it.
                            state.Indent()
                            stepCode = -43
                        Case -150
                            ' Step -150 writes one final button and returns. It is the only exit
                            ' from the loop, and its button is the last entry written in Case 0.
                            entries(ConstantTable2.ConstantHashValue(742)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2765576), StringTable.GetString(2765774))
                            Return
                        Case Else
                            ' An unmatched code starts over through ComputeSelectorCode(125) and
                            ' the XOR at the top of the loop, the same route the first pass takes.
                            stepCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(125)
                    End Select
                Loop
            Case 1
                ' Case 1 builds, as one straight run, many of the entries that Case 0 spreads
                ' across its steps. Many calls repeat step arguments and slots exactly, and some
                ' strings and numbers differ.
                title = StringTable.GetString(2755648)
                count = ConstantTable2.ConstantHashValue(69)
                ReDim entries(count + ConstantTable2.ConstantHashValue(1) - 1)
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(60), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                entries(ConstantTable2.ConstantHashValue(1)) = state.FormatCellSimple(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1793), ConstantTable2.ConstantHashValue(4024), state.ComposeText(StringTable.GetString(2743074), ""))
                entries(ConstantTable2.ConstantHashValue(299)) = state.FormatPlain(StringTable.GetString(2743130))
                entries(ConstantTable2.ConstantHashValue(236)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2762077), StringTable.GetString(2762204), ConstantTable2.ConstantHashValue(137))
                entries(ConstantTable2.ConstantHashValue(21)) = state.BuildButtonWithHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2762268), StringTable.GetString(2762397), ConstantTable2.ConstantHashValue(1697), ConstantTable2.ConstantHashValue(1698), ConstantTable2.ConstantHashValue(137))
                ' Unlike Case 0, where RestoreMargins is in a separate step, the SavePage and
                ' SaveMargins below are closed by RestorePage and RestoreMargins a few calls
                ' later.
                entries(ConstantTable2.ConstantHashValue(529)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735115), StringTable.GetString(2735240), ConstantTable2.ConstantHashValue(137))
                entries(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetString(2735346))
                state.SavePage()
                state.SaveMargins()
                entries(ConstantTable2.ConstantHashValue(563)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735308), StringTable.GetString(2735399), ConstantTable2.ConstantHashValue(158))
                entries(ConstantTable2.ConstantHashValue(658)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735486), StringTable.GetString(2735445), ConstantTable2.ConstantHashValue(158))
                state.RestorePage()
                state.RestoreMargins()
                entries(ConstantTable2.ConstantHashValue(24)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2748216), StringTable.GetString(2748163), ConstantTable2.ConstantHashValue(158))
                entries(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(83), _RangeType), StringTable.GetString(2748257), StringTable.GetString(2748233), ConstantTable2.ConstantHashValue(2003), ConstantTable2.ConstantHashValue(2899))
                entries(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetString(2576234))
                entries(ConstantTable2.ConstantHashValue(8)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(102), _RangeType), StringTable.GetString(2634168), StringTable.GetString(2748343), ConstantTable2.ConstantHashValue(1985), ConstantTable2.ConstantHashValue(4753))
                entries(ConstantTable2.ConstantHashValue(147)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(65))
                entries(ConstantTable2.ConstantHashValue(454)) = state.BuildLabelWithHeight(StringTable.GetString(2755565), state.CurrentHeight + ConstantTable2.ConstantHashValue(107))
                ' Visibility is set again, here with ConstantHashValue(160) for both values, so
                ' the rest of the layout is built under this setting.
                state.SetPageVisibility(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                entries(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetString(2701139))
                entries(ConstantTable2.ConstantHashValue(264)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2760685), StringTable.GetString(2760654), ConstantTable2.ConstantHashValue(265))
                state.SavePage()
                ' The raw text and the range button after it are built after SavePage, and
                ' RestorePage follows them directly.
                entries(ConstantTable2.ConstantHashValue(748)) = state.FormatRaw(StringTable.GetString(2758902))
                entries(ConstantTable2.ConstantHashValue(522)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(2699333), StringTable.GetString(2717187), ConstantTable2.ConstantHashValue(1998), ConstantTable2.ConstantHashValue(4025))
                state.RestorePage()
                entries(ConstantTable2.ConstantHashValue(654)) = state.FormatRaw(StringTable.GetString(2758863))
                entries(ConstantTable2.ConstantHashValue(117)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(2759359), StringTable.GetString(2717187), ConstantTable2.ConstantHashValue(1998), ConstantTable2.ConstantHashValue(3971))
                entries(ConstantTable2.ConstantHashValue(152)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(2710297), StringTable.GetString(2710408), ConstantTable2.ConstantHashValue(1985), ConstantTable2.ConstantHashValue(3972))
                entries(ConstantTable2.ConstantHashValue(562)) = state.FormatRaw(StringTable.GetString(2756963))
                entries(ConstantTable2.ConstantHashValue(233)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(2780534), StringTable.GetString(2780796), ConstantTable2.ConstantHashValue(1998), ConstantTable2.ConstantHashValue(3973))
                entries(ConstantTable2.ConstantHashValue(287)) = state.FormatPlain(StringTable.GetString(2711099))
                ' SetLeftMargin is applied before the three basic labels and again before the
                ' second type-213 button, with the same value both times.
                state.SetLeftMargin(ConstantTable2.ConstantHashValue(158))
                entries(ConstantTable2.ConstantHashValue(109)) = state.BuildLabelTextBasic(StringTable.GetString(2780878), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3974))
                entries(ConstantTable2.ConstantHashValue(271)) = state.BuildLabelTextBasic(StringTable.GetString(2781095), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3964))
                entries(ConstantTable2.ConstantHashValue(636)) = state.BuildLabelTextBasic(StringTable.GetString(2781166), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3975))
                entries(ConstantTable2.ConstantHashValue(2049)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2779263), StringTable.GetString(2778971), ConstantTable2.ConstantHashValue(339))
                entries(ConstantTable2.ConstantHashValue(664)) = state.FormatRaw(StringTable.GetString(2779071))
                state.SetLeftMargin(ConstantTable2.ConstantHashValue(158))
                entries(ConstantTable2.ConstantHashValue(519)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2779011), StringTable.GetString(2779083), ConstantTable2.ConstantHashValue(339))
                ' These two range buttons fill the slots that step -164 fills with
                ' BuildRangeButtonText. Here plain BuildRangeButton is used with fixed numbers.
                entries(ConstantTable2.ConstantHashValue(71)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(83), _RangeType), StringTable.GetString(2728806), StringTable.GetString(2728880), ConstantTable2.ConstantHashValue(1993), ConstantTable2.ConstantHashValue(3710))
                entries(ConstantTable2.ConstantHashValue(72)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2777178), StringTable.GetString(2778099), ConstantTable2.ConstantHashValue(1994), ConstantTable2.ConstantHashValue(3711))
                ' These are the same MoveTo arguments as step -158 in Case 0.
                state.MoveTo(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(149))
                entries(ConstantTable2.ConstantHashValue(268)) = state.FormatPlain(StringTable.GetString(2726503))
                entries(ConstantTable2.ConstantHashValue(108)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2730210), StringTable.GetString(2730758))
                state.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetString(2582306))
                entries(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(2582287), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                entries(ConstantTable2.ConstantHashValue(52)) = state.BuildLabelTextBasic(StringTable.GetString(2730937), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' As in step -166, the offset reads CurrentHeight. Here it reads it after a MoveTo
                ' and two basic labels in this same run, so inserting a call above changes it.
                entries(ConstantTable2.ConstantHashValue(806)) = state.BuildLabelTextOffset(StringTable.GetString(2730894), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207), state.CurrentHeight + ConstantTable2.ConstantHashValue(65))
                ' BuildLabelForIndex receives ConstantHashValue(16), the slot the bracketed
                ' BuildLabelA fills next.
                entries(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                state.Indent()
                entries(ConstantTable2.ConstantHashValue(16)) = state.BuildLabelA()
                state.Unindent()
                entries(ConstantTable2.ConstantHashValue(208)) = state.BuildLabelA()
                entries(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                entries(ConstantTable2.ConstantHashValue(123)) = state.FormatDefault()
                entries(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                entries(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                ' The first margin value is ConstantHashValue(728) here and ConstantHashValue(953)
                ' in step -165. The second value is the same.
                state.SetMargins(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(194)) = state.MakeTitle(StringTable.GetString(2728973), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(2784395), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(530)) = state.MakeTitle(StringTable.GetString(2729115), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(2639844), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetString(2585808))
                entries(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(2585805), StringTable.GetString(2584741), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The second MoveTo argument differs from step -151's.
                state.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(158))
                ' Plain text, SavePage, a basic label, the indexed button and an indented offset
                ' label follow in the order steps -151 and -159 produce, with no loop between
                ' them.
                entries(ConstantTable2.ConstantHashValue(300)) = state.FormatPlain(StringTable.GetString(2765361))
                state.SavePage()
                entries(ConstantTable2.ConstantHashValue(31)) = state.BuildLabelTextBasic(StringTable.GetString(2765531), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3374))
                entries(ConstantTable2.ConstantHashValue(68)) = state.BuildIndexedButtonBasic()
                state.Indent()
                entries(ConstantTable2.ConstantHashValue(88)) = state.BuildLabelTextOffset(StringTable.GetString(2735532), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                state.Unindent()
                state.RestorePage()
                ' rowBase plays the part of offsetBase and is set before both uses below, so these
                ' offsets are fixed sums of two table values.
                rowBase = ConstantTable2.ConstantHashValue(136)
                entries(ConstantTable2.ConstantHashValue(62)) = state.BuildLabelTextOffset(StringTable.GetString(2733112), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3374), rowBase + ConstantTable2.ConstantHashValue(65))
                entries(ConstantTable2.ConstantHashValue(124)) = state.BuildPlainButtonIndexed(rowBase + ConstantTable2.ConstantHashValue(111))
                state.Indent()
                ' rowBase plus ConstantHashValue(525). In Case 0 this sum depends on whether step
                ' -159 ran before step -162; here it is the same on every call.
                entries(ConstantTable2.ConstantHashValue(69)) = state.BuildLabelTextOffset(StringTable.GetString(2735532), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1273), rowBase + ConstantTable2.ConstantHashValue(525))
                state.Unindent()
                entries(ConstantTable2.ConstantHashValue(278)) = state.FormatPlain(StringTable.GetString(2735516))
                entries(ConstantTable2.ConstantHashValue(67)) = state.BuildLabelPlain(StringTable.GetString(2735594))
                state.Indent()
                entries(ConstantTable2.ConstantHashValue(458)) = state.BuildLabelWithHeight(StringTable.GetString(2735563), state.CurrentHeight + state.RowSpacing - ConstantTable2.ConstantHashValue(12))
                state.Unindent()
                ' These two type-1 buttons use new first strings with the second strings from step
                ' -157.
                entries(ConstantTable2.ConstantHashValue(86)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2772532), StringTable.GetString(2724600))
                entries(ConstantTable2.ConstantHashValue(87)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2772803), StringTable.GetString(2747867))
                entries(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                state.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                entries(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(2639844), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                entries(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(2608605))
                ' SavePage is taken before the margins change for the five basic buttons, and
                ' RestorePage follows them before LayoutColumns.
                state.SavePage()
                state.SetMargins(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(137))
                entries(ConstantTable2.ConstantHashValue(85)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735660), StringTable.GetString(2637848))
                entries(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735631), StringTable.GetString(2735801))
                entries(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735790), StringTable.GetString(2735753))
                entries(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2735836), StringTable.GetString(2735399))
                entries(ConstantTable2.ConstantHashValue(127)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2736072), StringTable.GetString(2735445))
                state.RestorePage()
                state.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(173))
                entries(ConstantTable2.ConstantHashValue(1539)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2738668), StringTable.GetString(2728806))
                entries(ConstantTable2.ConstantHashValue(126)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2738730), StringTable.GetString(2729103))
                entries(ConstantTable2.ConstantHashValue(741)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2742831), StringTable.GetString(2743004))
                ' Case 1 fills slot ConstantHashValue(1533) with a button whose strings differ
                ' from the one step -155 puts there.
                entries(ConstantTable2.ConstantHashValue(1533)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2770114), StringTable.GetString(2770338))
                ' The last button matches step -150's in keys and slot, so Case 1 ends with the
                ' same entry as the loop's exit.
                entries(ConstantTable2.ConstantHashValue(742)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2765576), StringTable.GetString(2765774))
                ' Return ends Case 1 before the code after End Select.
                Return
            ' Offsets 2 and 3 return without setting title, count or entries.
            Case 2, 3
                Return
            ' Any other offset, including one from a menuId below ConstantHashValue(91), returns
            ' with the outputs unchanged.
            Case Else
                Return
        End Select
        ' Only offset 6 reaches this point. The title uses the same key as Cases 5 and 4.
        title = StringTable.GetString(2582185)
        ' blockCode starts at ConstantHashValue(12), and the first XOR turns it into the label of
        ' the first block to run.
        Dim blockCode As Integer = ConstantTable2.ConstantHashValue(12)
        ' Like Case 0's loop, this one ends only through Return, in block 193. Each block sets
        ' blockCode to a literal, and the XOR on the next pass turns it into the following block's
        ' label.
        Do
            ' For a literal L, the next block is L Xor ConstantHashValue(191). For instance, block
            ' 170 sets 15, so the next pass runs the block labelled 15 Xor that value.
            blockCode = blockCode Xor ConstantTable2.ConstantHashValue(191)
            ' There is one block for each label from 170 to 193. Any other code goes to Case Else.
            Select Case blockCode
                Case 170
                    ' The plain label is bracketed by Indent and Unindent. MoveTo then sets the
                    ' position for a plain text and basic label that match the first entries after
                    ' MoveTo in step -166.
                    state.Indent()
                    entries(ConstantTable2.ConstantHashValue(420)) = state.BuildLabelPlain(StringTable.GetString(2582144))
                    state.Unindent()
                    state.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                    entries(ConstantTable2.ConstantHashValue(304)) = state.FormatPlain(StringTable.GetString(2582306))
                    entries(ConstantTable2.ConstantHashValue(3)) = state.BuildLabelTextBasic(StringTable.GetString(2582287), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                    blockCode = 15
                Case 171
                    ' Unindent comes before SavePage, so the state is saved after the Unindent.
                    ' The second raw text is built under an Indent that the block closes before
                    ' handing on.
                    state.Unindent()
                    state.SavePage()
                    entries(ConstantTable2.ConstantHashValue(674)) = state.FormatRaw(StringTable.GetString(2582418))
                    state.Indent()
                    entries(ConstantTable2.ConstantHashValue(817)) = state.FormatRaw(StringTable.GetString(2580512))
                    state.Unindent()
                    blockCode = 12
                Case 172
                    ' part3 is set here, but part1 and part2 come from whichever of blocks 178,
                    ' 183 or 185 ran last. If none has run, they are Nothing.
                    part3 = StringTable.GetString(2580586)
                    ' Dim takes an upper bound, so pieces has ConstantHashValue(15) slots. Every
                    ' index written below must be smaller than that, or the write throws
                    ' IndexOutOfRangeException.
                    Dim pieces(ConstantTable2.ConstantHashValue(15) - 1) As String
                    pieces(ConstantTable2.ConstantHashValue(0)) = part1
                    pieces(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(2)) = part2
                    pieces(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(7)) = part3
                    ' String.Concat over an array treats Nothing elements as empty strings, so
                    ' slots never assigned add nothing. The text is joined in index order, not in
                    ' the order of the assignments above.
                    combined = String.Concat(pieces)
                    ' The joined text is appended to a fixed string before reaching the button, so
                    ' the button text is that prefix followed by the pieces.
                    entries(ConstantTable2.ConstantHashValue(733)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2580577), StringTable.GetString(2580573) & combined, ConstantTable2.ConstantHashValue(264))
                    entries(ConstantTable2.ConstantHashValue(540)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(2580544), StringTable.GetString(2580662), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                    entries(ConstantTable2.ConstantHashValue(734)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(2580650), StringTable.GetString(2580611), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                    entries(ConstantTable2.ConstantHashValue(4)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2580924), StringTable.GetString(2580919), ConstantTable2.ConstantHashValue(137))
                    blockCode = 26
                Case 173
                    ' Block 173 sets part3 and part4 and joins them with part1 and part2 from
                    ' earlier blocks.
                    part3 = StringTable.GetString(2580873)
                    part4 = StringTable.GetString(2588290)
                    ' This is the same join as block 172, with two more pieces: a separator string
                    ' and part4.
                    Dim pieces(ConstantTable2.ConstantHashValue(6) - 1) As String
                    pieces(ConstantTable2.ConstantHashValue(0)) = part1
                    pieces(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(2)) = part2
                    pieces(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(7)) = part3
                    pieces(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(8)) = part4
                    combined = String.Concat(pieces)
                    ' This type-1 full-size button receives the same fixed prefix as block 172's,
                    ' followed by this block's longer join.
                    entries(ConstantTable2.ConstantHashValue(735)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2588406), StringTable.GetString(2580573) & combined, ConstantTable2.ConstantHashValue(264))
                    entries(ConstantTable2.ConstantHashValue(558)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(2588450), StringTable.GetString(2586671), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                    entries(ConstantTable2.ConstantHashValue(577)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(2586955), StringTable.GetString(2586671), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                    blockCode = 13
                Case 174
                    entries(ConstantTable2.ConstantHashValue(295)) = state.FormatRaw(StringTable.GetString(2587069))
                    entries(ConstantTable2.ConstantHashValue(7)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(503), _RangeType), StringTable.GetString(2587041), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(3704))
                    entries(ConstantTable2.ConstantHashValue(16)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(169), _RangeType), StringTable.GetString(2587021), StringTable.GetString(2587029), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(3709))
                    entries(ConstantTable2.ConstantHashValue(282)) = state.FormatPlain(StringTable.GetString(2587183))
                    ' BuildToolButtonBasic takes only a _ToolButton cast of a table value.
                    entries(ConstantTable2.ConstantHashValue(215)) = state.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ToolButton))
                    ' combined is replaced by the ComposeText result. The text in block 176 reads
                    ' whichever value combined holds when that block runs.
                    combined = state.ComposeText(StringTable.GetString(2587164), "")
                    blockCode = 4
                Case 175
                    ' Block 175 sets only part4. part1, part2 and part3 keep the values earlier
                    ' blocks gave them, and the join uses them as they stand.
                    part4 = StringTable.GetString(2587426)
                    Dim pieces(ConstantTable2.ConstantHashValue(6) - 1) As String
                    pieces(ConstantTable2.ConstantHashValue(0)) = part1
                    pieces(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(2)) = part2
                    pieces(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(7)) = part3
                    pieces(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2580591)
                    pieces(ConstantTable2.ConstantHashValue(8)) = part4
                    combined = String.Concat(pieces)
                    ' The joined text goes through ComposeText with an empty second argument before
                    ' FormatCellWithValue receives it.
                    entries(ConstantTable2.ConstantHashValue(1)) = state.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4724), state.ComposeText(combined, ""), ConstantTable2.ConstantHashValue(265))
                    ' After the cell, this block adds a plain text, a full-size button and a
                    ' second plain text, each in its own table-indexed slot.
                    entries(ConstantTable2.ConstantHashValue(287)) = state.FormatPlain(StringTable.GetString(2587503))
                    entries(ConstantTable2.ConstantHashValue(6)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(2587492), StringTable.GetString(2587487), ConstantTable2.ConstantHashValue(137))
                    entries(ConstantTable2.ConstantHashValue(268)) = state.FormatPlain(StringTable.GetString(2587463))
                    blockCode = 6
                Case 176
                    ' The button text is a fixed prefix followed by combined, so which block last
                    ' set combined decides this label.
                    entries(ConstantTable2.ConstantHashValue(10)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(2587581), StringTable.GetString(2587561) & combined)
                    entries(ConstantTable2.ConstantHashValue(173)) = state.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2587530), StringTable.GetString(2587525), ConstantTable2.ConstantHashValue(137))
                    ' SavePage, then Indent. The raw text after it is built under both calls until
                    ' the matching restore in a later block.
                    state.SavePage()
                    entries(ConstantTable2.ConstantHashValue(149)) = state.FormatRaw(StringTable.GetString(2587628))
                    state.Indent()
                    ' The block ends with the SavePage and the Indent still open. Blocks 171 and
                    ' 188 begin with Unindent.
                    entries(ConstantTable2.ConstantHashValue(499)) = state.FormatRaw(StringTable.GetString(2585649))
                    blockCode = 8
                Case 177
                    ' The four titles vary their second argument, using the table values at
                    ' indices 7, 15, 1 and 15. The other five numbers match the titles in the
                    ' other layouts.
                    entries(ConstantTable2.ConstantHashValue(18)) = state.MakeTitle(StringTable.GetString(2585669), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    entries(ConstantTable2.ConstantHashValue(120)) = state.MakeTitle(StringTable.GetString(2585750), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    entries(ConstantTable2.ConstantHashValue(112)) = state.MakeTitle(StringTable.GetString(2585741), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    entries(ConstantTable2.ConstantHashValue(102)) = state.MakeTitle(StringTable.GetString(2585733), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    entries(ConstantTable2.ConstantHashValue(307)) = state.FormatPlain(StringTable.GetString(2585808))
                    entries(ConstantTable2.ConstantHashValue(48)) = state.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(2585805), StringTable.GetString(2584741), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                    blockCode = 1
                Case 178
                    entries(ConstantTable2.ConstantHashValue(272)) = state.FormatPlain(StringTable.GetString(2584723))
                    entries(ConstantTable2.ConstantHashValue(25)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(2584707), StringTable.GetString(2584814), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                    entries(ConstantTable2.ConstantHashValue(24)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(2584803), StringTable.GetString(2585021), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                    entries(ConstantTable2.ConstantHashValue(273)) = state.FormatPlain(StringTable.GetString(2576234))
                    ' part1 and part2 are set here. Blocks 183 and 185 also set them, so the last
                    ' of these three blocks to run before a join decides its pieces.
                    part1 = StringTable.GetString(2576334)
                    part2 = StringTable.GetString(2574380)
                    blockCode = 25
                Case 179
                    entries(ConstantTable2.ConstantHashValue(55)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2574352), StringTable.GetString(2574347))
                    entries(ConstantTable2.ConstantHashValue(262)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2574841), StringTable.GetString(2585741))
                    entries(ConstantTable2.ConstantHashValue(51)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2575032), StringTable.GetString(2575030))
                    entries(ConstantTable2.ConstantHashValue(60)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2575097), StringTable.GetString(2584803))
                    entries(ConstantTable2.ConstantHashValue(116)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2575055), StringTable.GetString(2578510))
                    entries(ConstantTable2.ConstantHashValue(11)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2578664), StringTable.GetString(2584707))
                    blockCode = 117
                Case 180
                    ' The raw text comes before the Unindent, so it is built under the indent
                    ' still open from an earlier block.
                    entries(ConstantTable2.ConstantHashValue(816)) = state.FormatRaw(StringTable.GetString(2578739))
                    ' Unindent comes before the first two range buttons and Indent before the third, so
                    ' they are not built under the same state.
                    state.Unindent()
                    entries(ConstantTable2.ConstantHashValue(97)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2578799), StringTable.GetString(2578771), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3720))
                    entries(ConstantTable2.ConstantHashValue(95)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2578760), StringTable.GetString(2578893), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3720))
                    state.Indent()
                    entries(ConstantTable2.ConstantHashValue(19)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(674), _RangeType), StringTable.GetString(2579004), StringTable.GetString(2578771), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3683))
                    blockCode = 31
                Case 181
                    ' Block 181 only fills sideStyle and builds no entries; block 190 reads the
                    ' result.
                    sideStyle.Tint6 = ConstantTable2.ConstantHashValue(137)
                    sideStyle.anmu = ConstantTable2.ConstantHashValue(138)
                    sideStyle.anme = ConstantTable2.ConstantHashValue(356)
                    sideStyle.Offset3 = ConstantTable2.ConstantHashValue(198)
                    sideStyle.anms = ConstantTable2.ConstantHashValue(199)
                    sideStyle.anmt = ConstantTable2.ConstantHashValue(221)
                    blockCode = 10
                Case 182
                    entries(ConstantTable2.ConstantHashValue(238)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2578967), StringTable.GetString(2579089))
                    entries(ConstantTable2.ConstantHashValue(261)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2579197), StringTable.GetString(2599939))
                    entries(ConstantTable2.ConstantHashValue(115)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2600253), StringTable.GetString(2602433))
                    entries(ConstantTable2.ConstantHashValue(54)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2602782), StringTable.GetString(2602764))
                    ' RestorePage and then LayoutColumns, as at the end of Case 5's first button
                    ' group, so the buttons built later follow the column setup.
                    state.RestorePage()
                    state.LayoutColumns(ConstantTable2.ConstantHashValue(530), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                    blockCode = 7
                Case 183
                    ' count gets a new table value. Block 192 writes
                    ' entries(ConstantHashValue(667)), a slot indexed by this same value.
                    count = ConstantTable2.ConstantHashValue(667)
                    ' ReDim without Preserve discards the caller's array and any entries written
                    ' by blocks that ran before this one. Only slots written after it are kept.
                    ReDim entries(count + ConstantTable2.ConstantHashValue(1) - 1)
                    ' BeginPage is called only in this layout. It runs right after the array is
                    ' replaced.
                    state.BeginPage(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(629), ConstantTable2.ConstantHashValue(1) <> 0)
                    ' All three parts get values here, and later joins use them unless blocks 178,
                    ' 185, 172 or 173 replace them first.
                    part1 = StringTable.GetString(2602876)
                    part2 = StringTable.GetString(2602870)
                    part3 = StringTable.GetString(2587426)
                    blockCode = 27
                Case 184
                    ' The two range buttons share their type, second string and numbers. Indent
                    ' then wraps one plain label, and RestorePage closes the block.
                    entries(ConstantTable2.ConstantHashValue(32)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(91), _RangeType), StringTable.GetString(2602955), StringTable.GetString(2601023), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(4725))
                    entries(ConstantTable2.ConstantHashValue(33)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(91), _RangeType), StringTable.GetString(2601060), StringTable.GetString(2601023), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(4725))
                    state.Indent()
                    entries(ConstantTable2.ConstantHashValue(768)) = state.BuildLabelPlain(StringTable.GetString(2601242))
                    state.Unindent()
                    state.RestorePage()
                    blockCode = 14
                Case 185
                    ' These four range buttons alternate two types. The second and fourth reuse
                    ' the strings and type of block 172's two range buttons, each with a different
                    ' last number.
                    entries(ConstantTable2.ConstantHashValue(224)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(2601404), StringTable.GetString(2586671), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                    entries(ConstantTable2.ConstantHashValue(145)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(2580544), StringTable.GetString(2580662), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                    entries(ConstantTable2.ConstantHashValue(736)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(2601798), StringTable.GetString(2586671), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                    entries(ConstantTable2.ConstantHashValue(691)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(2580650), StringTable.GetString(2580611), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                    part1 = StringTable.GetString(2595014)
                    part2 = StringTable.GetString(2595093)
                    blockCode = 24
                Case 186
                    ' An Indent and Unindent pair separates the two raw texts. The two range
                    ' buttons after them share every argument except the first string.
                    entries(ConstantTable2.ConstantHashValue(767)) = state.FormatRaw(StringTable.GetString(2595082))
                    state.Indent()
                    entries(ConstantTable2.ConstantHashValue(1000)) = state.FormatRaw(StringTable.GetString(2594436))
                    state.Unindent()
                    entries(ConstantTable2.ConstantHashValue(258)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(90), _RangeType), StringTable.GetString(2592891), StringTable.GetString(2601023), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3681))
                    entries(ConstantTable2.ConstantHashValue(170)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(90), _RangeType), StringTable.GetString(2592954), StringTable.GetString(2601023), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3681))
                    blockCode = 30
                Case 187
                    ' BuildLabelForIndex receives the table value that indexes the BuildLabelA
                    ' slot below, as in Cases 5 and 4.
                    entries(ConstantTable2.ConstantHashValue(30)) = state.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                    state.Indent()
                    entries(ConstantTable2.ConstantHashValue(109)) = state.BuildLabelA()
                    state.Unindent()
                    ' This second BuildLabelA goes to slot ConstantHashValue(15), where Cases 5
                    ' and 4 use ConstantHashValue(118).
                    entries(ConstantTable2.ConstantHashValue(15)) = state.BuildLabelA()
                    entries(ConstantTable2.ConstantHashValue(98)) = state.BuildLabelC()
                    blockCode = 116
                Case 188
                    ' Unindent comes before the two range buttons, and RestorePage follows them.
                    ' The raw text after the restore is then built before the closing Indent.
                    state.Unindent()
                    entries(ConstantTable2.ConstantHashValue(2)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2592928), StringTable.GetString(2592898), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3993))
                    entries(ConstantTable2.ConstantHashValue(12)) = state.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(2593045), StringTable.GetString(2593142), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3993))
                    state.RestorePage()
                    entries(ConstantTable2.ConstantHashValue(76)) = state.FormatRaw(StringTable.GetString(2619304))
                    state.Indent()
                    ' The next code comes from a table value, not a literal: ConstantHashValue(0)
                    ' Xor ConstantHashValue(191) selects the next block.
                    blockCode = ConstantTable2.ConstantHashValue(0)
                Case 189
                    entries(ConstantTable2.ConstantHashValue(59)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2617401), StringTable.GetString(2617448))
                    ' RestoreMargins returns to the margins that SaveMargins recorded in block
                    ' 191. The three buttons after it get those margins only if block 191 has
                    ' already run.
                    state.RestorePage()
                    state.RestoreMargins()
                    entries(ConstantTable2.ConstantHashValue(117)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2617500), StringTable.GetString(2617547))
                    entries(ConstantTable2.ConstantHashValue(236)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2618096), StringTable.GetString(2608443))
                    entries(ConstantTable2.ConstantHashValue(233)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2608452), StringTable.GetString(2608563))
                    blockCode = 2
                Case 190
                    ' LayoutPanelB reads sideStyle, so the fields assigned in block 181 reach it
                    ' only if that block ran first. The array and state it receives carry
                    ' everything built so far.
                    PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(4726), sideStyle, entries, state, ConstantTable2.ConstantHashValue(728))
                    state.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(278))
                    entries(ConstantTable2.ConstantHashValue(64)) = state.TextHeadingE()
                    ' SetMargins uses ConstantHashValue(206) for both values here. The footers of
                    ' the other layouts use ConstantHashValue(98) as the first value.
                    state.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                    entries(ConstantTable2.ConstantHashValue(41)) = state.MakeFooter(StringTable.GetString(2584707), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    entries(ConstantTable2.ConstantHashValue(121)) = state.FormatPlain(StringTable.GetString(2608605))
                    blockCode = 11
                Case 191
                    ' SavePage comes first, then the margins are set and SaveMargins records them.
                    ' The saved margins are the ones just applied, and block 189 returns to them
                    ' with RestoreMargins.
                    state.SavePage()
                    state.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(309))
                    state.SaveMargins()
                    entries(ConstantTable2.ConstantHashValue(57)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2608676), StringTable.GetString(2608659))
                    entries(ConstantTable2.ConstantHashValue(56)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2608759), StringTable.GetString(2611803))
                    entries(ConstantTable2.ConstantHashValue(58)) = state.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(2611778), StringTable.GetString(2611889))
                    blockCode = 9
                Case 192
                    ' FormatDefault fills slot ConstantHashValue(667), the same table value block
                    ' 183 stores in count.
                    entries(ConstantTable2.ConstantHashValue(667)) = state.FormatDefault()
                    entries(ConstantTable2.ConstantHashValue(27)) = state.BuildLabelB()
                    entries(ConstantTable2.ConstantHashValue(136)) = state.TextHeadingC()
                    ' SetMargins comes between the heading and the two titles, so only the titles
                    ' are placed within these margins.
                    state.SetMargins(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(206))
                    entries(ConstantTable2.ConstantHashValue(65)) = state.MakeTitle(StringTable.GetString(2637681), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    entries(ConstantTable2.ConstantHashValue(9)) = state.MakeTitle(StringTable.GetString(2584803), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    blockCode = 5
                Case 193
                    ' Block 193 is the only exit from this loop. It returns with title, count and
                    ' entries as the earlier blocks left them.
                    Return
                Case Else
                    ' ConstantHashValue(12) is the starting value, so the next XOR selects the
                    ' first block again and an unmatched code restarts the sequence from the top.
                    blockCode = ConstantTable2.ConstantHashValue(12)
            End Select
        Loop
    End Sub

End Module
