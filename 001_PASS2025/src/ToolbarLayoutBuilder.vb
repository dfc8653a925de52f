''' <summary>
''' Fills the control list for one of five dialog variants. Everything it produces goes back to the
''' caller through the ByRef arguments; the shown code touches no other module state.
''' </summary>
Module ToolbarLayoutBuilder

    ''' <summary>
    ''' code picks the variant as an offset from ConstantHashValue(1167), and only offsets 0 to 4
    ''' are handled. With no Case Else, any other code leaves title, count, items and panel exactly
    ''' as the caller passed them. code itself is never written.
    ''' </summary>
    Public Sub BuildLayout(ByRef code As Integer, ByRef title As String, ByRef count As Integer,
                           ByRef items As String(), ByRef panel As PanelLayoutHelper.PanelState)
        ' width, height and buttonHeight are set only in some cases. In the others they keep the
        ' Integer default of zero, so a new use in another case must set them first.
        Dim width As Integer, height As Integer, buttonHeight As Integer
        ' optionText has no initializer, so it is Nothing until a ReadOption call fills it. Cases
        ' 0 to 3 assign it before each use. Case 4 calls ReadOption inline as an argument and
        ' never assigns or reads this variable.
        Dim optionText As String
        ' These are ordinary procedure locals, not Static, so each call to BuildLayout starts them
        ' again at zero or Nothing, and nothing set in one call carries into the next. pageRows is
        ' written only by case 3, and no other case reads it.
        Dim pageRows As Integer
        ' textLeft is assigned only in case 4, where both text boxes take it as their second
        ' argument. Cases 0 to 3 build their single text box at slot ConstantHashValue(164) with
        ' ConstantHashValue(451) passed directly in that position, so changing textLeft has no
        ' effect on them.
        Dim textLeft As Integer
        ' spacerId is assigned only in case 4 and feeds six of the seven BuildSpacer calls there.
        ' Cases 0 to 3 build no spacers at all, so they never read it.
        Dim spacerId As Integer

        ' Subtracting the base here lets the case labels run 0 to 4. A new variant needs its own
        ' Case label at a new offset.
        Select Case code - ConstantTable2.ConstantHashValue(1167)
            ' Each case follows the same outline: set title and count, ReDim items, set up the
            ' page, read an option, build the header controls, fill the middle run, call
            ' LayoutDefault, build the unnamed builders and titles, call LayoutPanel, then build
            ' footers and closing buttons. For example, if ConstantHashValue(1167) returns some
            ' base B, a code of B runs this case and B + 4 runs case 4. B + 5 or B - 1 matches no
            ' label and returns with every argument untouched. The subtraction is Integer
            ' arithmetic, so under VB's default overflow checking a code far enough from the base
            ' throws OverflowException before any case is chosen.
            Case 0
                ' All five cases use the same title text. The variants differ only in their page
                ' setup and controls.
                title = StringTable.GetText(3377699)
                ' count and the slot index used for FormatRaw further down come from the same
                ' lookup, ConstantHashValue(299). If count is changed on its own, that slot can
                ' fall outside the array.
                count = ConstantTable2.ConstantHashValue(299)
                ' This ReDim replaces the whole array. Every assignment below must come after it,
                ' or it is lost.
                ReDim items(count + ConstantTable2.ConstantHashValue(1) - 1)
                ' Cases 0, 3 and 4 open with SetPageVisibility. Cases 1 and 2 call SetPageLayout
                ' instead.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(614), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' In case 0 this is the only option read, and it reaches only the FormatCellRange
                ' call below.
                optionText = panel.ReadOption(StringTable.GetText(3377786), "")
                ' The header block from here to the EndGroup is the same in cases 0 to 3. The only
                ' difference is that case 3 passes ConstantHashValue(5631) in place of
                ' ConstantHashValue(3121).
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3121), ConstantTable2.ConstantHashValue(3122), optionText, ConstantTable2.ConstantHashValue(85))
                ' The text box gets the same five arguments in cases 0 to 3. Case 4 builds two
                ' text boxes instead, at slots ConstantHashValue(164) and ConstantHashValue(166),
                ' with other texts and with textLeft in the second position. If this or any later
                ' builder throws, the Sub stops at that point. By then title, count and items have
                ' already been reassigned, the slots filled so far hold their results and every
                ' other element is still Nothing.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextBox(StringTable.GetText(3377757), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The same text, GetText(3377809), goes to slot ConstantHashValue(728) in cases 0
                ' to 3, while case 4 formats it into slot ConstantHashValue(238). A caller that
                ' looks this text up by slot has to know which variant was built.
                items(ConstantTable2.ConstantHashValue(728)) = panel.FormatPlain(StringTable.GetText(3377809))
                ' This label text is shared with case 4, where the same key becomes the label of
                ' the BuildTypedButtonSimple control at slot ConstantHashValue(261) rather than a
                ' plain label.
                items(ConstantTable2.ConstantHashValue(729)) = panel.BuildLabelPlain(StringTable.GetText(3377795))
                ' Every BeginGroup in this method is closed by an EndGroup before the next
                ' BeginGroup, and each pair encloses only a few items. Keep them paired when
                ' adding items between them.
                panel.BeginGroup()
                ' The grouped label takes a fixed height lookup, ConstantHashValue(360), in cases
                ' 0 to 3. It does not depend on the width and height locals that size the label
                ' pairs in cases 1 and 2, so those locals can change without moving this label.
                items(ConstantTable2.ConstantHashValue(730)) = panel.BuildLabelWithHeight(StringTable.GetText(3377901), ConstantTable2.ConstantHashValue(360))
                panel.EndGroup()
                ' Slot ConstantHashValue(287) holds this text in case 0, GetText(3391879) in case
                ' 1 and GetText(3392238) in case 2. In case 4 it holds the FormatDefault result,
                ' and that case also uses the same lookup to set count.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetText(3377881))
                ' Case 0 puts this typed button in slot ConstantHashValue(233) with fixed option
                ' text. Cases 1 and 2 use slot ConstantHashValue(191) with text read through
                ' ReadOption, so the same slot can hold different controls per variant.
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3376187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4909), ConstantTable2.ConstantHashValue(1103), StringTable.GetText(3380513), ConstantTable2.ConstantHashValue(191))
                ' These three plain texts, at slots ConstantHashValue(23), ConstantHashValue(21)
                ' and ConstantHashValue(272), are built with identical arguments in all five
                ' cases. Changing one here means making the same change in every case to keep the
                ' variants aligned.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(3380659))
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(3402926))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(3402918))
                ' This range-button run (slots 7, 12, 2 by lookup) repeats in cases 0 to 3. Cases
                ' 1 and 2 change only the second text of the slot ConstantHashValue(12) button.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(3402990), StringTable.GetText(3403081), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3124))
                ' Case 3 keeps this slot and these five arguments unchanged. Case 4 builds a range
                ' button with exactly the same five arguments but stores it at slot
                ' ConstantHashValue(24).
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(3403253), StringTable.GetText(3403244), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' This text sits at slot ConstantHashValue(273) in all five cases, between the
                ' second and third range buttons of the run.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(3403233))
                ' Cases 0 to 3 build this third range button identically. Case 4 keeps the first
                ' text and the ConstantHashValue(88) and ConstantHashValue(274) lookups, but moves
                ' the button to slot ConstantHashValue(6) with GetText(3396745) as second text and
                ' ConstantHashValue(3607) as last argument.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetText(3403229), StringTable.GetText(3403214), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                ' Cases 0 to 3 put this text at slot ConstantHashValue(282). Case 4 formats the
                ' same text into slot ConstantHashValue(15) and uses slot ConstantHashValue(282)
                ' for a FormatRaw text instead.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(3403356))
                ' FormatRaw appears three times in cases 0 to 3, each time right before a run of
                ' buttons: here, at slot ConstantHashValue(299) before the tool button, and at
                ' slot ConstantHashValue(295) before the next typed button. Which formatter a text
                ' gets depends only on the method called, so keep the same method when moving a
                ' text between slots.
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetText(3403342))
                ' These three controls are the part of case 0 that the other variants replace with
                ' their own range buttons or labels. Slot meanings below this point vary between
                ' the cases.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402437), StringTable.GetText(3402548), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3742))
                ' The first text of this button, GetText(3402536), is also the text of the typed
                ' button at slot ConstantHashValue(107). Its second text, GetText(3402535), is
                ' reused by the grouped range button at slot ConstantHashValue(25). Changing
                ' either key changes all the controls that use it.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), StringTable.GetText(3402535), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5622))
                ' This typed button passes the literal "" as its option text and
                ' ConstantHashValue(1) as its third argument, where the other typed buttons in
                ' cases 0 to 3 pass ConstantHashValue(0). Its last argument is
                ' ConstantHashValue(338), not ConstantHashValue(191). Case 4 fills the same slot
                ' with a typed button that also passes "".
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5234), ConstantTable2.ConstantHashValue(1296), "", ConstantTable2.ConstantHashValue(338))
                ' The upper bound of items is count + ConstantHashValue(1) - 1, and count is
                ' ConstantHashValue(299), so this slot is inside the array only when
                ' ConstantHashValue(1) returns at least 1. For instance, with count at N and that
                ' lookup returning 1, the array spans 0 to N and this is its last element. With
                ' the lookup at 0 the assignment would throw IndexOutOfRangeException.
                items(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetText(3400760))
                ' The block from here to the second EndGroup repeats in cases 0 to 3. The only
                ' change is that cases 1 to 3 pass buttonHeight to the slot ConstantHashValue(4)
                ' button, where case 0 passes ConstantHashValue(191) directly.
                items(ConstantTable2.ConstantHashValue(62)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3400860), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3129), ConstantTable2.ConstantHashValue(1104), StringTable.GetText(3400845), ConstantTable2.ConstantHashValue(191))
                ' GetText(3400929) is the second text of many range buttons in every case,
                ' including the buttons at slots ConstantHashValue(8), ConstantHashValue(236) and
                ' ConstantHashValue(24) here. A change to that key reaches all of them at once.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3400836), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3130))
                ' Outside the closing button area, this is the only BuildButtonBasic call in cases
                ' 0 to 3, and it is built identically in all four. Its last argument is
                ' ConstantHashValue(3132), not the ConstantHashValue(223) shared by the closing
                ' buttons.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3401084), StringTable.GetText(3401070), ConstantTable2.ConstantHashValue(3131), ConstantTable2.ConstantHashValue(3132))
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatRaw(StringTable.GetText(3401058))
                ' This button takes ConstantHashValue(191) directly in every case, so it does not
                ' follow buttonHeight where that variable is used.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3401139), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3133), ConstantTable2.ConstantHashValue(3134), StringTable.GetText(3405400), ConstantTable2.ConstantHashValue(191))
                ' This range button stays outside the group that follows, so only the buttons at
                ' slots ConstantHashValue(24) and ConstantHashValue(25) are enclosed. Cases 0 to 3
                ' use the same arguments and grouping. Case 4 uses those two slots for ungrouped
                ' range buttons with other arguments.
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405496), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(1085))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405476), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3135))
                ' ConstantHashValue(118) and ConstantHashValue(2042) set this button apart from
                ' its group partner, which uses ConstantHashValue(19) and ConstantHashValue(3126)
                ' like the range buttons around it.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(118), StringTable.GetText(3405449), StringTable.GetText(3402535), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3136))
                panel.EndGroup()
                ' Column widths are set before the four controls that follow. Moving this call
                ' below them changes the widths those controls are built under.
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' From here to the separator group, all five cases make the same four builder
                ' calls with the same arguments into the same slots. Only the first width passed
                ' to SetColumnWidths before them differs in case 4.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(3405644))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(3405737), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex takes ConstantHashValue(16), the same lookup that picks the
                ' slot of the separator built right after it. If one of the two is changed, the
                ' other no longer matches it.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                ' The separator is the only item in its group. The group is closed before
                ' LayoutDefault is called, so no BeginGroup is left open across that call.
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' LayoutDefault gets the array after the slots above are filled and before the
                ' slots below are assigned. Moving an assignment across this call changes what the
                ' array holds while it runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                ' These five slots are filled only after LayoutDefault returns.
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                ' None of these five builders takes an argument, and every case calls them in this
                ' same order right after LayoutDefault. In case 4 the BuildLabelC result goes to
                ' slot ConstantHashValue(209) and the FormatDefault result to slot
                ' ConstantHashValue(287).
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' SavePage and the RestorePage further down bracket the first batch of titles,
                ' with SetLeftMargin set between them. The remaining titles follow LayoutColumns.
                panel.SavePage()
                ' SetLeftMargin is used only for the first title batch in cases 0 to 3. The
                ' footers use SetMargins with two values, and case 4 sets no left margin at all.
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(206))
                ' All title calls pass the same six numbers, so only the text and the slot tell
                ' them apart. The footer block further down reuses the same texts in the same
                ' order with ConstantHashValue(219) in place of ConstantHashValue(211). Keep
                ' titles and footers in step when one text changes.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' GetText(3394401) and GetText(3394405) also head the matching footers and the
                ' slot ConstantHashValue(57) and ConstantHashValue(60) closing buttons in cases 0
                ' to 2. A key changed here should change in all three kinds of control.
                items(ConstantTable2.ConstantHashValue(238)) = panel.MakeTitle(StringTable.GetText(3394401), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(261)) = panel.MakeTitle(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' LayoutColumns must come after RestorePage. The titles assigned after it form the
                ' second batch.
                panel.RestorePage()
                ' The same three lookups drive LayoutColumns for the titles and for the footers in
                ' cases 0 to 3. The closing buttons use ConstantHashValue(160) first and
                ' ConstantHashValue(309) last instead, and case 4 makes a single LayoutColumns
                ' call with values of its own.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                ' The four titles built after LayoutColumns pair with the second footer batch,
                ' with the texts in the same order: GetText(3394451), GetText(3394441),
                ' GetText(3394447) and GetText(3392622).
                items(ConstantTable2.ConstantHashValue(262)) = panel.MakeTitle(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(526)) = panel.MakeTitle(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(527)) = panel.MakeTitle(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(218)) = panel.MakeTitle(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' From here to the LayoutPanel call, all five cases make the same two builder
                ' calls with the same arguments into the same slots.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(3392611))
                ' BuildFullButtonHeight is called once per case, always into slot
                ' ConstantHashValue(48) with these same six arguments.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetText(3392656), StringTable.GetText(3392805), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This second layout call gets the array after the title slots are filled and
                ' before the footer slots. Cases 3 and 4 pass different first arguments here,
                ' ConstantHashValue(4916) and ConstantHashValue(5377).
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3137), items, panel, ConstantTable2.ConstantHashValue(85))
                ' These column widths are set after LayoutPanel and apply to the heading and
                ' footers built below.
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                ' TextHeadingE fills slot ConstantHashValue(64) right after these column widths in
                ' every case, and the widths are the same two lookups in all five.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' The footers repeat the title pattern: a first batch under SetMargins between
                ' SavePage and RestorePage, then LayoutColumns, then the rest.
                panel.SavePage()
                ' Both margins take ConstantHashValue(206), the lookup the title batch gave
                ' SetLeftMargin. The closing button area keeps ConstantHashValue(206) first but
                ' passes ConstantHashValue(309) second.
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' Every footer call passes ConstantHashValue(15), ConstantHashValue(210),
                ' ConstantHashValue(219) and three ConstantHashValue(0) lookups. In every case
                ' only the text and the target slot change from one footer to the next.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(49)) = panel.MakeFooter(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(50)) = panel.MakeFooter(StringTable.GetText(3394401), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(61)) = panel.MakeFooter(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This RestorePage pairs with the SavePage before SetMargins. Case 0 makes three
                ' SavePage calls and three RestorePage calls, one pair each for titles, footers
                ' and the first button batch. Removing either call of a pair leaves them
                ' unbalanced.
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(52)) = panel.MakeFooter(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(53)) = panel.MakeFooter(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(271)) = panel.MakeFooter(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(636)) = panel.MakeFooter(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This text is formatted into slot ConstantHashValue(121) in all five cases,
                ' between the footers and the closing buttons.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(3392783))
                ' The button area uses the same save, margins, restore and columns sequence as the
                ' titles and footers. All ten buttons pass ConstantHashValue(223) as the last
                ' argument.
                panel.SavePage()
                ' ConstantHashValue(309) here is also the last argument of the LayoutColumns call
                ' after the first button batch, so both button batches are laid out against the
                ' same lookup.
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The first text argument of several buttons here is the same text key as a title
                ' and footer above, so changing one of those keys changes all three places.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392926), StringTable.GetText(3392919), ConstantTable2.ConstantHashValue(735), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392910), StringTable.GetText(3392897), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3403253), StringTable.GetText(3393017), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' The second text of this button, GetText(3402926), is also the plain text at slot
                ' ConstantHashValue(21) in the header, so changing that key changes both.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3402990), StringTable.GetText(3402926), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' The last button of the first batch takes GetText(3392622), the text of the last
                ' title and the last footer, as its first text.
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392622), StringTable.GetText(3393262), ConstantTable2.ConstantHashValue(3138), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' No RestorePage follows the second button batch, so the panel is returned with
                ' the state left by this LayoutColumns call.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                ' In cases 0 to 2 the second batch has five buttons. Their first texts are
                ' GetText(3394401) and GetText(3394405) from the first title batch, then the first
                ' three texts of the second title batch in the same order.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394401), StringTable.GetText(3393250), ConstantTable2.ConstantHashValue(4907), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394405), StringTable.GetText(3393253), ConstantTable2.ConstantHashValue(3139), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394451), StringTable.GetText(3393229), ConstantTable2.ConstantHashValue(3140), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394441), StringTable.GetText(3393218), ConstantTable2.ConstantHashValue(3141), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394447), StringTable.GetText(3393223), ConstantTable2.ConstantHashValue(3142), ConstantTable2.ConstantHashValue(223))

            ' Cases 1 and 2 add two label pairs sized from width and height, and read a second
            ' option for the typed button.
            Case 1
                ' Cases 1 and 2 open with the same title and count as case 0, and case 3 does too,
                ' so the array has the same length in cases 0 to 3.
                title = StringTable.GetText(3377699)
                count = ConstantTable2.ConstantHashValue(299)
                ' ReDim takes the upper bound, not the length. With count at N and
                ' ConstantHashValue(1) returning 1, items gets N + 1 elements, indexes 0 to N.
                ' Each element starts as Nothing, so any slot this case never assigns reaches the
                ' caller as Nothing.
                ReDim items(count + ConstantTable2.ConstantHashValue(1) - 1)
                ' width is passed to SetPageLayout as well as to the label heights below. Changing
                ' it moves both the page layout and those labels.
                width = ConstantTable2.ConstantHashValue(728)
                ' height is read only by the four label heights below. width is read by
                ' SetPageLayout and by the same labels. Neither is written again in this case.
                height = ConstantTable2.ConstantHashValue(108)
                ' The -1 is passed here literally and appears in no other case.
                panel.SetPageLayout(width, ConstantTable2.ConstantHashValue(160), -1, ConstantTable2.ConstantHashValue(1) <> 0)
                ' Cases 1 and 2 read a different option key here than case 0.
                optionText = panel.ReadOption(StringTable.GetText(3392024), "")
                ' FormatCellRange takes exactly the arguments it takes in case 0. Only optionText
                ' differs, because it was read from a different key above.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3121), ConstantTable2.ConstantHashValue(3122), optionText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextBox(StringTable.GetText(3377757), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(728)) = panel.FormatPlain(StringTable.GetText(3377809))
                items(ConstantTable2.ConstantHashValue(729)) = panel.BuildLabelPlain(StringTable.GetText(3377795))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(730)) = panel.BuildLabelWithHeight(StringTable.GetText(3377901), ConstantTable2.ConstantHashValue(360))
                panel.EndGroup()
                ' Cases 1 and 2 use different texts for this slot. Apart from that, the header up
                ' to here is the same in both.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetText(3391879))
                ' buttonHeight is set once here and reused for the slot ConstantHashValue(4)
                ' button further down.
                buttonHeight = ConstantTable2.ConstantHashValue(191)
                ' This read overwrites optionText. The earlier value reaches only the
                ' FormatCellRange call above, so this read must stay after it.
                optionText = panel.ReadOption(StringTable.GetText(3391603), "")
                ' In cases 1 and 2 the option-driven typed button sits at slot
                ' ConstantHashValue(191) and takes ConstantHashValue(4898) and
                ' ConstantHashValue(5623). Cases 0 and 3 build theirs at slot
                ' ConstantHashValue(233) with other lookups. Its last argument comes from
                ' buttonHeight, so it stays equal to that of the slot ConstantHashValue(4) button.
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3391566), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4898), ConstantTable2.ConstantHashValue(5623), optionText, buttonHeight)
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(3380659))
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(3402926))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(3402918))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(3402990), StringTable.GetText(3403081), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3124))
                ' Slot ConstantHashValue(12) takes GetText(3392047) as its second text in cases 1
                ' and 2, where cases 0 and 3 pass GetText(3403244). The other four arguments are
                ' the same in all four cases.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(3403253), StringTable.GetText(3392047), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(3403233))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetText(3403229), StringTable.GetText(3403214), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(3403356))
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetText(3403342))
                ' Each pair is a label at height followed by a grouped label at height + width -
                ' ConstantHashValue(3). The second label grows one-for-one with width, and both
                ' pairs share the same first text.
                items(ConstantTable2.ConstantHashValue(1290)) = panel.BuildLabelWithHeight(StringTable.GetText(3393333), height)
                panel.BeginGroup()
                ' For example, if the lookups gave width 100 and height 20 and
                ' ConstantHashValue(3) returned 3, the first label of each pair would get 20 and
                ' the grouped label 20 + 100 - 3 = 117. With width equal to ConstantHashValue(3),
                ' both labels of a pair get the same height.
                items(ConstantTable2.ConstantHashValue(3145)) = panel.BuildLabelWithHeight(StringTable.GetText(3391515), height + width - ConstantTable2.ConstantHashValue(3))
                panel.EndGroup()
                ' The second pair repeats the first pair's shape at other slots. A change to the
                ' height expression has to be made in both pairs here and in both pairs of case 2.
                items(ConstantTable2.ConstantHashValue(1300)) = panel.BuildLabelWithHeight(StringTable.GetText(3393333), height)
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(1302)) = panel.BuildLabelWithHeight(StringTable.GetText(3391973), height + width - ConstantTable2.ConstantHashValue(3))
                panel.EndGroup()
                ' Slots ConstantHashValue(117) and ConstantHashValue(678) share their texts, as do
                ' slots ConstantHashValue(15) and ConstantHashValue(681). Only the last argument
                ' tells each pair apart.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3391939), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5624))
                items(ConstantTable2.ConstantHashValue(678)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3391939), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(848))
                ' The buttons at slots ConstantHashValue(15) and ConstantHashValue(681) share
                ' GetText(3402536) with case 0's slot ConstantHashValue(15) button but take their
                ' own second texts, GetText(3392101) and GetText(3392089). Case 2 uses the same
                ' texts and differs only in the last arguments.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), StringTable.GetText(3392101), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5625))
                items(ConstantTable2.ConstantHashValue(681)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), StringTable.GetText(3392089), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5626))
                items(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetText(3400760))
                ' From the tool button to the last closing button, case 1 makes the same calls as
                ' case 0. The only difference is the last argument of the slot
                ' ConstantHashValue(4) button.
                items(ConstantTable2.ConstantHashValue(62)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                ' Unlike case 0, this button follows buttonHeight. The button at slot
                ' ConstantHashValue(6) does not.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3400860), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3129), ConstantTable2.ConstantHashValue(1104), StringTable.GetText(3400845), buttonHeight)
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3400836), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3130))
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3401084), StringTable.GetText(3401070), ConstantTable2.ConstantHashValue(3131), ConstantTable2.ConstantHashValue(3132))
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatRaw(StringTable.GetText(3401058))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3401139), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3133), ConstantTable2.ConstantHashValue(3134), StringTable.GetText(3405400), ConstantTable2.ConstantHashValue(191))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405496), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(1085))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405476), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3135))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(118), StringTable.GetText(3405449), StringTable.GetText(3402535), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3136))
                panel.EndGroup()
                ' SetColumnWidths and the four controls after it match case 0 exactly, including
                ' their slots.
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(3405644))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(3405737), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' LayoutDefault gets ConstantHashValue(0) as its first argument in all five cases.
                ' Between variants, only the contents of items and the state of panel at this
                ' point differ.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' The title, footer and closing button sequence from here to the end of the case
                ' matches case 0 call for call, with the same texts, slots and lookups.
                panel.SavePage()
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(238)) = panel.MakeTitle(StringTable.GetText(3394401), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(261)) = panel.MakeTitle(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(262)) = panel.MakeTitle(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(526)) = panel.MakeTitle(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(527)) = panel.MakeTitle(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(218)) = panel.MakeTitle(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(3392611))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetText(3392656), StringTable.GetText(3392805), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel takes ConstantHashValue(3137) in cases 0 to 2, so in those three
                ' variants only what items and panel hold differs when it runs.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3137), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(49)) = panel.MakeFooter(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(50)) = panel.MakeFooter(StringTable.GetText(3394401), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(61)) = panel.MakeFooter(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(52)) = panel.MakeFooter(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(53)) = panel.MakeFooter(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(271)) = panel.MakeFooter(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(636)) = panel.MakeFooter(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(3392783))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392926), StringTable.GetText(3392919), ConstantTable2.ConstantHashValue(735), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392910), StringTable.GetText(3392897), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3403253), StringTable.GetText(3393017), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3402990), StringTable.GetText(3402926), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392622), StringTable.GetText(3393262), ConstantTable2.ConstantHashValue(3138), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' As in case 0, this LayoutColumns call is the last panel call before the final
                ' button batch, and the panel goes back to the caller in the state it leaves.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394401), StringTable.GetText(3393250), ConstantTable2.ConstantHashValue(4907), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394405), StringTable.GetText(3393253), ConstantTable2.ConstantHashValue(3139), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394451), StringTable.GetText(3393229), ConstantTable2.ConstantHashValue(3140), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394441), StringTable.GetText(3393218), ConstantTable2.ConstantHashValue(3141), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394447), StringTable.GetText(3393223), ConstantTable2.ConstantHashValue(3142), ConstantTable2.ConstantHashValue(223))

            ' Case 2 matches case 1 except for the text of slot ConstantHashValue(287), the first
            ' text of slots ConstantHashValue(117) and ConstantHashValue(678), and the last
            ' arguments of the four range buttons. A change to one of these two cases usually
            ' needs the same change in the other.
            Case 2
                ' Case 2 sets the same title and count as cases 0, 1 and 3, so its array length
                ' matches theirs.
                title = StringTable.GetText(3377699)
                count = ConstantTable2.ConstantHashValue(299)
                ReDim items(count + ConstantTable2.ConstantHashValue(1) - 1)
                width = ConstantTable2.ConstantHashValue(728)
                height = ConstantTable2.ConstantHashValue(108)
                ' SetPageLayout gets the same arguments as in case 1, including the literal -1,
                ' because width was set to the same lookup just above.
                panel.SetPageLayout(width, ConstantTable2.ConstantHashValue(160), -1, ConstantTable2.ConstantHashValue(1) <> 0)
                ' As in case 1, this first option value reaches only FormatCellRange before
                ' optionText is read again.
                optionText = panel.ReadOption(StringTable.GetText(3392024), "")
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3121), ConstantTable2.ConstantHashValue(3122), optionText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextBox(StringTable.GetText(3377757), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(728)) = panel.FormatPlain(StringTable.GetText(3377809))
                items(ConstantTable2.ConstantHashValue(729)) = panel.BuildLabelPlain(StringTable.GetText(3377795))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(730)) = panel.BuildLabelWithHeight(StringTable.GetText(3377901), ConstantTable2.ConstantHashValue(360))
                panel.EndGroup()
                ' This text is the only difference between the case 2 header and the case 1
                ' header.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetText(3392238))
                ' As in case 1, buttonHeight feeds both the slot ConstantHashValue(191) typed
                ' button and the slot ConstantHashValue(4) button, so this one assignment keeps
                ' their last arguments equal.
                buttonHeight = ConstantTable2.ConstantHashValue(191)
                optionText = panel.ReadOption(StringTable.GetText(3391603), "")
                ' The typed button gets the same arguments as in case 1, including the option read
                ' with key GetText(3391603) just above.
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3391566), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4898), ConstantTable2.ConstantHashValue(5623), optionText, buttonHeight)
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(3380659))
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(3402926))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(3402918))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(3402990), StringTable.GetText(3403081), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3124))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(3403253), StringTable.GetText(3392047), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(3403233))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetText(3403229), StringTable.GetText(3403214), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(3403356))
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetText(3403342))
                ' These two label pairs match case 1's in slots, texts and height expressions,
                ' built from the same width and height lookups.
                items(ConstantTable2.ConstantHashValue(1290)) = panel.BuildLabelWithHeight(StringTable.GetText(3393333), height)
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(3145)) = panel.BuildLabelWithHeight(StringTable.GetText(3391515), height + width - ConstantTable2.ConstantHashValue(3))
                panel.EndGroup()
                items(ConstantTable2.ConstantHashValue(1300)) = panel.BuildLabelWithHeight(StringTable.GetText(3393333), height)
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(1302)) = panel.BuildLabelWithHeight(StringTable.GetText(3391973), height + width - ConstantTable2.ConstantHashValue(3))
                panel.EndGroup()
                ' These four range buttons use ConstantHashValue(5627) to ConstantHashValue(5630),
                ' where case 1 uses its own values at the same slots.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3398671), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5627))
                ' Slots ConstantHashValue(117) and ConstantHashValue(678) take GetText(3398671) as
                ' first text here, where case 1 uses GetText(3391939). Their second texts stay
                ' GetText(3400929).
                items(ConstantTable2.ConstantHashValue(678)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3398671), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5628))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), StringTable.GetText(3392101), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5629))
                items(ConstantTable2.ConstantHashValue(681)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), StringTable.GetText(3392089), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5630))
                items(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetText(3400760))
                items(ConstantTable2.ConstantHashValue(62)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                ' buttonHeight reaches this button as in case 1. The slot ConstantHashValue(6)
                ' button a few calls later still takes ConstantHashValue(191) directly.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3400860), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3129), ConstantTable2.ConstantHashValue(1104), StringTable.GetText(3400845), buttonHeight)
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3400836), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3130))
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3401084), StringTable.GetText(3401070), ConstantTable2.ConstantHashValue(3131), ConstantTable2.ConstantHashValue(3132))
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatRaw(StringTable.GetText(3401058))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3401139), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3133), ConstantTable2.ConstantHashValue(3134), StringTable.GetText(3405400), ConstantTable2.ConstantHashValue(191))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405496), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(1085))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405476), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3135))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(118), StringTable.GetText(3405449), StringTable.GetText(3402535), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3136))
                panel.EndGroup()
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(3405644))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(3405737), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' LayoutDefault again runs before the unnamed builders and titles fill their
                ' slots, in the same order as cases 0 and 1.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(238)) = panel.MakeTitle(StringTable.GetText(3394401), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(261)) = panel.MakeTitle(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(262)) = panel.MakeTitle(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(526)) = panel.MakeTitle(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(527)) = panel.MakeTitle(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(218)) = panel.MakeTitle(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(3392611))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetText(3392656), StringTable.GetText(3392805), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel takes ConstantHashValue(3137) here, as in cases 0 and 1.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3137), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(49)) = panel.MakeFooter(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(50)) = panel.MakeFooter(StringTable.GetText(3394401), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(61)) = panel.MakeFooter(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(52)) = panel.MakeFooter(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(53)) = panel.MakeFooter(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(271)) = panel.MakeFooter(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(636)) = panel.MakeFooter(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(3392783))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The closing buttons of case 2 match cases 0 and 1 in slot, texts and arguments,
                ' split five and five around RestorePage and LayoutColumns.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392926), StringTable.GetText(3392919), ConstantTable2.ConstantHashValue(735), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392910), StringTable.GetText(3392897), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3403253), StringTable.GetText(3393017), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3402990), StringTable.GetText(3402926), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392622), StringTable.GetText(3393262), ConstantTable2.ConstantHashValue(3138), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394401), StringTable.GetText(3393250), ConstantTable2.ConstantHashValue(4907), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394405), StringTable.GetText(3393253), ConstantTable2.ConstantHashValue(3139), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394451), StringTable.GetText(3393229), ConstantTable2.ConstantHashValue(3140), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394441), StringTable.GetText(3393218), ConstantTable2.ConstantHashValue(3141), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394447), StringTable.GetText(3393223), ConstantTable2.ConstantHashValue(3142), ConstantTable2.ConstantHashValue(223))

            ' Case 3 drops the slot ConstantHashValue(287) text and the label pairs. It adds an
            ' option-driven button after the range buttons and six titles and six footers in the
            ' first batch.
            Case 3
                ' Case 3 keeps the title, count and ReDim of cases 0 to 2, so its slots are
                ' indexed into an array of the same length.
                title = StringTable.GetText(3377699)
                count = ConstantTable2.ConstantHashValue(299)
                ReDim items(count + ConstantTable2.ConstantHashValue(1) - 1)
                ' pageRows is used only for this SetPageVisibility call.
                pageRows = ConstantTable2.ConstantHashValue(158)
                ' Like case 0, case 3 opens with SetPageVisibility rather than SetPageLayout. Only
                ' the first argument differs: ConstantHashValue(158) through pageRows instead of
                ' ConstantHashValue(614).
                panel.SetPageVisibility(pageRows, ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The option key GetText(3399677) is read only in case 3, and its value reaches
                ' only FormatCellRange before optionText is read again.
                optionText = panel.ReadOption(StringTable.GetText(3399677), "")
                ' Here FormatCellRange takes ConstantHashValue(5631) where the other cases pass
                ' ConstantHashValue(3121).
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5631), ConstantTable2.ConstantHashValue(3122), optionText, ConstantTable2.ConstantHashValue(85))
                ' The text box, plain text, label and grouped label after FormatCellRange are
                ' built as in cases 0 to 2, into the same slots.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextBox(StringTable.GetText(3377757), ConstantTable2.ConstantHashValue(451), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(728)) = panel.FormatPlain(StringTable.GetText(3377809))
                items(ConstantTable2.ConstantHashValue(729)) = panel.BuildLabelPlain(StringTable.GetText(3377795))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(730)) = panel.BuildLabelWithHeight(StringTable.GetText(3377901), ConstantTable2.ConstantHashValue(360))
                panel.EndGroup()
                ' buttonHeight is set here but reaches only the slot ConstantHashValue(4) button.
                ' The typed button below passes ConstantHashValue(160) instead.
                buttonHeight = ConstantTable2.ConstantHashValue(191)
                ' Without a slot ConstantHashValue(287) text, case 3 goes straight from the
                ' grouped label to the three plain texts shared by every case.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(3380659))
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(3402926))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(3402918))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(3402990), StringTable.GetText(3403081), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3124))
                ' Case 3 keeps case 0's second text, GetText(3403244), for this button.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(3403253), StringTable.GetText(3403244), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(3403233))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetText(3403229), StringTable.GetText(3403214), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetText(3403356))
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetText(3403342))
                ' This read replaces the optionText used by FormatCellRange above, so it must stay
                ' after that call.
                optionText = panel.ReadOption(StringTable.GetText(3399535), "")
                ' The typed button goes to slot ConstantHashValue(233), as in case 0. Its option
                ' text comes from the second read above, and its last argument is
                ' ConstantHashValue(160), not buttonHeight or ConstantHashValue(191).
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3399489), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4900), ConstantTable2.ConstantHashValue(5632), optionText, ConstantTable2.ConstantHashValue(160))
                ' The buttons at slots ConstantHashValue(117) and ConstantHashValue(15) take first
                ' texts that only this case uses, GetText(3399599) and GetText(3399215).
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3399599), StringTable.GetText(3399567), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5633))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3399215), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5634))
                ' In this case slots ConstantHashValue(3145), ConstantHashValue(1290) and
                ' ConstantHashValue(678) hold range buttons, while cases 1 and 2 put labels or
                ' other buttons there. The caller cannot read a slot's kind without knowing the
                ' variant.
                items(ConstantTable2.ConstantHashValue(3145)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3399280), StringTable.GetText(3399271), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5635))
                items(ConstantTable2.ConstantHashValue(1290)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3399330), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5636))
                ' Slot ConstantHashValue(678) takes GetText(3402536), the first text case 0 gives
                ' slot ConstantHashValue(15). Its second text, GetText(3399271), is shared with
                ' the button at slot ConstantHashValue(3145).
                items(ConstantTable2.ConstantHashValue(678)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3402536), StringTable.GetText(3399271), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(5637))
                items(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetText(3400760))
                items(ConstantTable2.ConstantHashValue(62)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3400860), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3129), ConstantTable2.ConstantHashValue(1104), StringTable.GetText(3400845), buttonHeight)
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3400836), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3130))
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3401084), StringTable.GetText(3401070), ConstantTable2.ConstantHashValue(3131), ConstantTable2.ConstantHashValue(3132))
                items(ConstantTable2.ConstantHashValue(295)) = panel.FormatRaw(StringTable.GetText(3401058))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3401139), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3133), ConstantTable2.ConstantHashValue(3134), StringTable.GetText(3405400), ConstantTable2.ConstantHashValue(191))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405496), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(1085))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(3405476), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(3126), ConstantTable2.ConstantHashValue(3135))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(118), StringTable.GetText(3405449), StringTable.GetText(3402535), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(3136))
                panel.EndGroup()
                ' From SetColumnWidths through the five post-layout builders, case 3 matches cases
                ' 0 to 2 call for call.
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(3405644))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(3405737), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(297)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(206))
                ' The first two titles keep the texts of cases 0 to 2. The next three texts are
                ' used only by case 3, and its footers and closing buttons use them again.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slots ConstantHashValue(633) and ConstantHashValue(637) are used for titles only
                ' in this case.
                items(ConstantTable2.ConstantHashValue(238)) = panel.MakeTitle(StringTable.GetText(3399483), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(633)) = panel.MakeTitle(StringTable.GetText(3399436), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(637)) = panel.MakeTitle(StringTable.GetText(3399393), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(261) keeps GetText(3394405) from the other cases, so the
                ' first batch ends on the same title as in cases 0 to 2.
                items(ConstantTable2.ConstantHashValue(261)) = panel.MakeTitle(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' BackupPage comes before RestorePage, and RestoreBackup closes the second batch.
                ' Both are called with the same argument. Keep the pair around the RestorePage and
                ' LayoutColumns sequence, and keep the order.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                ' This RestorePage closes the SavePage that opened the first title batch. Here it
                ' sits between BackupPage and LayoutColumns, where cases 0 to 2 have no
                ' BackupPage.
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                ' This second batch starts with an extra title, so case 3 splits its titles six
                ' and five, not four and four.
                items(ConstantTable2.ConstantHashValue(245)) = panel.MakeTitle(StringTable.GetText(3399113), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' After the extra title, the remaining four titles match cases 0 to 2 in slot and
                ' text. The extra text, GetText(3399113), also heads a footer and a closing button
                ' later in this case.
                items(ConstantTable2.ConstantHashValue(262)) = panel.MakeTitle(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(526)) = panel.MakeTitle(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(527)) = panel.MakeTitle(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(218)) = panel.MakeTitle(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' RestoreBackup must stay after the last title of the second batch and before the
                ' text and button that lead into LayoutPanel.
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                ' The text and full button before LayoutPanel are built with the same arguments as
                ' in every other case.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(3392611))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetText(3392656), StringTable.GetText(3392805), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The first argument here differs from cases 0 to 2.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4916), items, panel, ConstantTable2.ConstantHashValue(85))
                ' From SetColumnWidths through SetMargins, case 3 follows the case 0 sequence.
                ' Only its footer texts and slots differ.
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' The first two footers keep the texts and slots of cases 0 to 2.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(49)) = panel.MakeFooter(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer texts follow the case 3 title texts in the same order, including the
                ' two added texts.
                items(ConstantTable2.ConstantHashValue(50)) = panel.MakeFooter(StringTable.GetText(3399483), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(61)) = panel.MakeFooter(StringTable.GetText(3399436), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer for GetText(3399393) goes to slot ConstantHashValue(208), which no
                ' other case fills, while the matching title used slot ConstantHashValue(637).
                items(ConstantTable2.ConstantHashValue(208)) = panel.MakeFooter(StringTable.GetText(3399393), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(681) holds this footer here but a range button in cases 1
                ' and 2. Slot ConstantHashValue(61), which holds the GetText(3394405) footer in
                ' cases 0 to 2, holds the GetText(3399436) footer in this case.
                items(ConstantTable2.ConstantHashValue(681)) = panel.MakeFooter(StringTable.GetText(3394405), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Same BackupPage, RestorePage and RestoreBackup bracket as for the titles, with
                ' the same ordering rule.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(206))
                ' Slot ConstantHashValue(191) holds a footer in this case but a typed button in
                ' cases 1 and 2.
                items(ConstantTable2.ConstantHashValue(191)) = panel.MakeFooter(StringTable.GetText(3399113), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The four footers after the extra one match cases 0 to 2 in slot and text.
                items(ConstantTable2.ConstantHashValue(52)) = panel.MakeFooter(StringTable.GetText(3394451), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(53)) = panel.MakeFooter(StringTable.GetText(3394441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(271)) = panel.MakeFooter(StringTable.GetText(3394447), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(636)) = panel.MakeFooter(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This RestoreBackup comes before the slot ConstantHashValue(121) text, so that
                ' text and all closing buttons are built after it returns.
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(3392783))
                ' The closing button area keeps the same SavePage, SetMargins, RestorePage and
                ' LayoutColumns calls and arguments as cases 0 to 2.
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                ' The first button here uses a different second text and a different fourth
                ' argument than in cases 0 to 2.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392926), StringTable.GetText(3398380), ConstantTable2.ConstantHashValue(4924), ConstantTable2.ConstantHashValue(223))
                ' The next four buttons repeat cases 0 to 2 exactly in slot, texts and fourth
                ' argument.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392910), StringTable.GetText(3392897), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3403253), StringTable.GetText(3393017), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3402990), StringTable.GetText(3402926), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3392622), StringTable.GetText(3393262), ConstantTable2.ConstantHashValue(3138), ConstantTable2.ConstantHashValue(223))
                ' In case 3 the first button batch has seven entries and the second has six. The
                ' other cases split their buttons five and five.
                items(ConstantTable2.ConstantHashValue(525)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3399113), StringTable.GetText(3399117), ConstantTable2.ConstantHashValue(4915), ConstantTable2.ConstantHashValue(223))
                ' The GetText(3394405) button sits at slot ConstantHashValue(60) in cases 0 to 2
                ' but at slot ConstantHashValue(116) here, with the same second text and
                ' ConstantHashValue(3139).
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394405), StringTable.GetText(3393253), ConstantTable2.ConstantHashValue(3139), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                ' The second batch opens with the GetText(3399393) button at slot
                ' ConstantHashValue(1146), which no other case fills. It then gives slots
                ' ConstantHashValue(57) and ConstantHashValue(60) the other two texts that only
                ' this case uses.
                items(ConstantTable2.ConstantHashValue(1146)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3399393), StringTable.GetText(3399381), ConstantTable2.ConstantHashValue(4922), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3399483), StringTable.GetText(3399450), ConstantTable2.ConstantHashValue(4920), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3399436), StringTable.GetText(3399426), ConstantTable2.ConstantHashValue(4921), ConstantTable2.ConstantHashValue(223))
                ' The last three buttons match cases 0 to 2 in slot, texts and arguments.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394451), StringTable.GetText(3393229), ConstantTable2.ConstantHashValue(3140), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394441), StringTable.GetText(3393218), ConstantTable2.ConstantHashValue(3141), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3394447), StringTable.GetText(3393223), ConstantTable2.ConstantHashValue(3142), ConstantTable2.ConstantHashValue(223))

            ' Case 4 has its own control set and a smaller count. Titles and footers are built in
            ' single runs with no SavePage or RestorePage around them.
            Case 4
                ' Case 4 keeps the shared title but builds a different array length and a mostly
                ' different control set. It still shares the three header plain texts, the slot
                ' ConstantHashValue(273) text, the separator block, the post-layout builders, and
                ' the text, full button and heading around LayoutPanel.
                title = StringTable.GetText(3377699)
                ' count again matches a slot index used later (ConstantHashValue(287)). Here that
                ' slot gets FormatDefault, not FormatRaw.
                count = ConstantTable2.ConstantHashValue(287)
                ' With count = ConstantHashValue(287), the upper bound is ConstantHashValue(287) +
                ' ConstantHashValue(1) - 1. Each slot lookup used in this case must stay below
                ' count + ConstantHashValue(1), or its assignment throws IndexOutOfRangeException
                ' and the remaining slots stay Nothing.
                ReDim items(count + ConstantTable2.ConstantHashValue(1) - 1)
                ' SetPageVisibility takes ConstantHashValue(245) here, where case 0 passes
                ' ConstantHashValue(614) and case 3 passes pageRows. The second and third
                ' arguments are the same in all three cases.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The option is read inline, so optionText is not used in this case.
                items(ConstantTable2.ConstantHashValue(4)) = panel.FormatCell(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5376), panel.ReadOption(StringTable.GetText(3398429), ""))
                ' textLeft is shared by both text boxes. LayoutColumns at the end passes the same
                ' lookup, ConstantHashValue(454), directly.
                textLeft = ConstantTable2.ConstantHashValue(454)
                ' The two text boxes share textLeft and the trailing ConstantHashValue(0) and
                ' ConstantHashValue(1) arguments. They differ in text and in the third argument,
                ' ConstantHashValue(161) or ConstantHashValue(68).
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildTextBox(StringTable.GetText(3398490), textLeft, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildTextBox(StringTable.GetText(3398549), textLeft, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot ConstantHashValue(238) gets the text that cases 0 to 3 put at slot
                ' ConstantHashValue(728). In those cases slot ConstantHashValue(238) holds a title
                ' instead.
                items(ConstantTable2.ConstantHashValue(238)) = panel.FormatPlain(StringTable.GetText(3377809))
                ' Only this case uses BuildTypedButtonSimple, which takes three more arguments
                ' than BuildTypedButtonHeight.
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3377795), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4918), ConstantTable2.ConstantHashValue(5638), StringTable.GetText(3398615), ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' These three plain texts match the other four cases slot for slot.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(3380659))
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetText(3402926))
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetText(3402918))
                ' The slots from here on do not line up with cases 0 to 3. For example, slot
                ' ConstantHashValue(25) holds the first range button here and slot
                ' ConstantHashValue(1) holds a range button, not a cell range.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(3402990), StringTable.GetText(3396712), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' This is the slot ConstantHashValue(12) button of cases 0 and 3, with identical
                ' arguments, stored at slot ConstantHashValue(24).
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(3403253), StringTable.GetText(3403244), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetText(3403233))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetText(3403229), StringTable.GetText(3396745), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3607))
                ' Slot ConstantHashValue(15) holds a plain text here and slot ConstantHashValue(8)
                ' a FormatRaw text. The other cases put range buttons in both slots.
                items(ConstantTable2.ConstantHashValue(15)) = panel.FormatPlain(StringTable.GetText(3403356))
                items(ConstantTable2.ConstantHashValue(8)) = panel.FormatRaw(StringTable.GetText(3396857))
                ' These four range buttons each take a first argument that no range button of
                ' cases 0 to 3 uses: ConstantHashValue(316), ConstantHashValue(338),
                ' ConstantHashValue(634) and ConstantHashValue(16).
                items(ConstantTable2.ConstantHashValue(1)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(316), StringTable.GetText(3396810), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(5639))
                items(ConstantTable2.ConstantHashValue(84)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(338), StringTable.GetText(3396869), StringTable.GetText(3396965), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(5640))
                ' Slot ConstantHashValue(2) keeps a range button, as in the other cases, but with
                ' other texts and lookups. Its second text, GetText(3402548), is the one case 0
                ' gives its slot ConstantHashValue(117) button.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(634), StringTable.GetText(3396937), StringTable.GetText(3402548), ConstantTable2.ConstantHashValue(2042), ConstantTable2.ConstantHashValue(2535))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(16), StringTable.GetText(3397050), StringTable.GetText(3396965), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(5641))
                ' Like case 0's slot ConstantHashValue(107) button, this typed button takes "" as
                ' its option text. Its third argument is ConstantHashValue(0), and its last is
                ' ConstantHashValue(137), the same lookup that picks the slot of the plain text
                ' built after the range buttons.
                items(ConstantTable2.ConstantHashValue(107)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(3397026), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5642), ConstantTable2.ConstantHashValue(5643), "", ConstantTable2.ConstantHashValue(137))
                ' The FormatRaw text goes to slot ConstantHashValue(282), which holds a
                ' FormatPlain text in cases 0 to 3.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatRaw(StringTable.GetText(3396992))
                ' BuildRangeButtonText is used only here. It takes a third text and three more
                ' numbers than BuildRangeButton.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(148), StringTable.GetText(3397180), StringTable.GetText(3400929), ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(5644), StringTable.GetText(3397136), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Only case 4 fills slot ConstantHashValue(158). Case 3 uses the same lookup for
                ' pageRows, not as a slot.
                items(ConstantTable2.ConstantHashValue(158)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(631), StringTable.GetText(3397229), StringTable.GetText(3397306), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(5645))
                ' spacerId is shared by the spacers between the labels below. The first spacer
                ' passes ConstantHashValue(628) directly and does not follow spacerId.
                spacerId = ConstantTable2.ConstantHashValue(3659)
                ' The plain text at slot ConstantHashValue(137) opens the run of spacers and
                ' labels that ends just before SetColumnWidths.
                items(ConstantTable2.ConstantHashValue(137)) = panel.FormatPlain(StringTable.GetText(3397267))
                items(ConstantTable2.ConstantHashValue(138)) = panel.BuildSpacer(ConstantTable2.ConstantHashValue(628))
                ' Eight labels follow, and each of the first six is followed by a spacer built
                ' with spacerId. Their texts are used nowhere else in the shown code.
                items(ConstantTable2.ConstantHashValue(328)) = panel.BuildLabelPlain(StringTable.GetText(3397403))
                items(ConstantTable2.ConstantHashValue(303)) = panel.BuildSpacer(spacerId)
                items(ConstantTable2.ConstantHashValue(335)) = panel.BuildLabelPlain(StringTable.GetText(3397567))
                items(ConstantTable2.ConstantHashValue(336)) = panel.BuildSpacer(spacerId)
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildLabelPlain(StringTable.GetText(3397610))
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildSpacer(spacerId)
                items(ConstantTable2.ConstantHashValue(339)) = panel.BuildLabelPlain(StringTable.GetText(3395707))
                items(ConstantTable2.ConstantHashValue(34)) = panel.BuildSpacer(spacerId)
                items(ConstantTable2.ConstantHashValue(35)) = panel.BuildLabelPlain(StringTable.GetText(3395739))
                items(ConstantTable2.ConstantHashValue(36)) = panel.BuildSpacer(spacerId)
                items(ConstantTable2.ConstantHashValue(40)) = panel.BuildLabelPlain(StringTable.GetText(3395777))
                items(ConstantTable2.ConstantHashValue(37)) = panel.BuildSpacer(spacerId)
                ' The last two labels have no spacer between them, unlike the pairs above.
                items(ConstantTable2.ConstantHashValue(39)) = panel.BuildLabelPlain(StringTable.GetText(3395866))
                items(ConstantTable2.ConstantHashValue(190)) = panel.BuildLabelPlain(StringTable.GetText(3396018))
                ' The first width here is ConstantHashValue(149), where cases 0 to 3 pass
                ' ConstantHashValue(245).
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                ' From here to the separator group, the calls and slots match the other cases.
                ' Only the SetColumnWidths call above differs.
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetText(3405644))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(3405737), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginGroup()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildSeparator()
                panel.EndGroup()
                ' As in the other cases, LayoutDefault runs before the label and title slots below
                ' are filled.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                ' BuildLabelA, BuildLabelB and TextHeadingC keep their slots from the other cases.
                ' Only the BuildLabelC and FormatDefault results move.
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                ' Slot ConstantHashValue(209) is used here where the other cases fill slot
                ' ConstantHashValue(98). Slot ConstantHashValue(98) gets a title below instead.
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                ' FormatDefault fills slot ConstantHashValue(287), the same lookup that set count
                ' at the top of this case.
                items(ConstantTable2.ConstantHashValue(287)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' The four titles go out in one run with no SavePage, SetLeftMargin or
                ' LayoutColumns, so all four share the page state in effect here.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(3396035), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(98) gets a title here; cases 0 to 3 put BuildLabelC
                ' there. Only the second and fourth titles share their texts with cases 0 to 3.
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(3396124), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The first footer below uses GetText(3402990), not GetText(3396035) from the
                ' first title, so in case 4 the titles and footers share three of their four
                ' texts.
                items(ConstantTable2.ConstantHashValue(112)) = panel.MakeTitle(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The same plain text and full button as in every other case come right before
                ' LayoutPanel.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetText(3392611))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetText(3392656), StringTable.GetText(3392805), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5377), items, panel, ConstantTable2.ConstantHashValue(85))
                ' The column widths and TextHeadingE after LayoutPanel match the other cases.
                panel.SetColumnWidths(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' SetMargins is applied directly, with no SavePage before the footers, so these
                ' margins stay in effect for everything built after them.
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' The four footers go to slots ConstantHashValue(41), ConstantHashValue(212),
                ' ConstantHashValue(524) and ConstantHashValue(46). Only the first is a footer
                ' slot in cases 0 to 3.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(3402990), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeFooter(StringTable.GetText(3403253), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(524)) = panel.MakeFooter(StringTable.GetText(3396124), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(46)) = panel.MakeFooter(StringTable.GetText(3392622), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(121) gets the same text as in every other case.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(3392783))
                ' Here SetMargins comes before SavePage, where the other cases call SavePage
                ' first. Do not copy either order into the other without checking what SavePage
                ' keeps.
                panel.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
                ' This SavePage and the RestorePage after the first button batch are the only
                ' SavePage and RestorePage calls in case 4.
                panel.SavePage()
                ' BuildFullButtonBasic takes only a count and two texts. No shared last argument
                ' appears here, unlike the ConstantHashValue(223) used in the other cases.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3396526), StringTable.GetText(3396498))
                ' Every closing button in case 4 uses BuildFullButtonBasic with
                ' ConstantHashValue(7) first and two texts. The first batch fills six slots,
                ' ending with ConstantHashValue(116) and ConstantHashValue(117).
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3424142), StringTable.GetText(3424236))
                ' Some second texts here reuse keys from elsewhere. GetText(3403229) heads the
                ' slot ConstantHashValue(6) range button, and GetText(3403253) heads a range
                ' button, a title and a footer.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3420874), StringTable.GetText(3403229))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3420869), StringTable.GetText(3403253))
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3420980), StringTable.GetText(3421043))
                ' Slot ConstantHashValue(117) holds a range button in cases 0 to 3 but a closing
                ' button here.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3421046), StringTable.GetText(3421026))
                panel.RestorePage()
                ' The column layout here uses ConstantHashValue(454) and ConstantHashValue(199),
                ' where the other cases use their own values. As elsewhere, no RestorePage follows
                ' the last batch.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(309))
                ' The second batch again has six buttons, so case 4 splits its twelve closing
                ' buttons six and six. This button's second text, GetText(3402990), is the first
                ' text of a range button and a footer earlier in this case.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3421076), StringTable.GetText(3402990))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3411004), StringTable.GetText(3410988))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3411050), StringTable.GetText(3411034))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3411110), StringTable.GetText(3411163))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3411157), StringTable.GetText(3411323))
                ' The last button takes GetText(3397229) as its second text, the first text of the
                ' slot ConstantHashValue(158) range button built earlier in this case. It is the
                ' last call before End Select.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(3411319), StringTable.GetText(3397229))
        End Select
    End Sub

End Module
