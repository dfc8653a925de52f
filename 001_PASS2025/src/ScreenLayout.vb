' Fills in the control descriptions for one of seven dialog screen variants, chosen by an integer
' selector, and hands back a caption, a slot count and an array of per-control strings through
' ByRef parameters. BuildControlLayout subtracts a table offset from the selector and runs one of
' six branches for the results 0 to 5; one further exact selector value runs a seventh branch.
' Each branch resizes ids with ReDim, then calls builder methods on the shared PanelState and
' stores each returned string in a numbered slot. Calls such as SetMargins, SavePage and
' BeginGroup return nothing, so call order is part of the layout.
Imports PASS_2025.Enums

''' <summary>
''' Holds a single public routine and declares no fields, so all working state lives in the caller's
''' arguments, chiefly the dialog1 PanelState and the ids array. The routine can be called again
''' with fresh arguments for another screen variant, because nothing from an earlier call is kept at
''' module level.
''' </summary>
Module ScreenLayout
    ''' <summary>
    ''' inp_mask selects the variant and is only read, even though it is passed ByRef. caption_str,
    ''' nds and ids are outputs, and every matching branch sets all three. A selector that matches
    ''' no branch returns without assigning any of them, so they keep whatever the caller passed in.
    ''' ReDim gives ids a new array, so any array the caller supplied is dropped, not extended.
    ''' dialog1 is used straight away by every branch with no check, so it must already be a usable
    ''' PanelState.
    ''' </summary>
    Public Sub BuildControlLayout(ByRef inp_mask As Integer, ByRef caption_str As String, ByRef nds As Integer, ByRef ids() As String, ByRef dialog1 As PanelLayoutHelper.PanelState)
        ' partA through partD start as Nothing and are shared by every branch that joins several
        ' texts into one caption. In the two step loops a part keeps whatever value the most
        ' recent step gave it. The text that ends up in a joined string therefore depends on the
        ' order in which steps actually run, not on their order in the source.
        Dim partA As String = Nothing, partB As String = Nothing, partC As String = Nothing, partD As String = Nothing
        ' joined is reassigned immediately before each of its uses, in the same case or step. Text
        ' left over from an earlier join therefore never reaches a later control, and reusing this
        ' one variable across branches is harmless.
        Dim joined As String
        ' partE is assigned only just before the five-part joins. Every five-part join sets it in
        ' the same step that reads it, so its value never carries over between steps.
        Dim partE As String
        ' maskValue is a local copy of the selector. Both the offset Select below and the
        ' exact-value test after End Select read this copy, and inp_mask itself is never written.
        Dim maskValue As Integer = inp_mask
        ' state drives only the Case 4 step loop. As a VB local Integer it starts at 0, but that
        ' branch reseeds it from the table before the loop first reads it.
        Dim state As Integer

        ' Subtracting the table offset maps a contiguous run of six selector values onto cases 0
        ' to 5. For instance, a selector equal to ConstantHashValue(8) + 3 gives 3 and runs the
        ' Case 3 layout. Any other difference matches no case and falls through to the exact-value
        ' test after End Select; this includes a negative one, when the selector is below the
        ' offset. VB checks Integer arithmetic unless the project turns that off, so a selector
        ' far enough from the offset raises OverflowException here.
        Select Case maskValue - ConstantTable2.ConstantHashValue(8)
            ' First variant: a caption cell, a run of caption and button pairs, a short saved
            ' span, a grouped label, a panel of two titles with one footer, and two banks of
            ' buttons on either side of a RestorePage and LayoutColumns pair.
            Case 0
                ' All seven variants store the same StringTable entry as the caption, so the
                ' variants differ only in their controls. Changing the dialog caption means
                ' changing one table entry, not one branch.
                caption_str = StringTable.GetString(3016059)
                ' nds is returned to the caller and also sizes ids on the next line, so the two
                ' stay coupled. Later in this branch the FormatDefault result is stored at the
                ' slot whose index is this same table entry. Cases 1 to 3 follow the same pattern.
                nds = ConstantTable2.ConstantHashValue(737)
                ' ReDim without Preserve creates a fresh array and discards whatever ids held, so
                ' every slot write in this branch must come after it. The upper bound is nds plus
                ' ConstantHashValue(1) minus one. For example, with nds at 40 and that entry at 1,
                ' the slots run from 0 to 40. Slots that no call assigns stay Nothing for the
                ' caller.
                ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                ' The third argument turns a table integer into a Boolean by comparing it with
                ' zero, so it is True exactly when ConstantHashValue(1) is non-zero. Every Boolean
                ' argument in this routine, for SetPageVisibility, BackupPage and RestoreBackup
                ' alike, is produced by this same comparison.
                dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(1527), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCaption is evaluated first, with an empty second argument, and its result
                ' becomes the third argument of FormatCellWithValue. The combined string fills
                ' slot ConstantHashValue(1), the first slot written after the resize in every
                ' fixed variant.
                ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5307), dialog1.FormatCaption(StringTable.GetString(3016096), ""), ConstantTable2.ConstantHashValue(708))
                ' From here the branch mostly alternates between a FormatPlain string in one slot
                ' and a builder result in another. Slot indices come from the table and do not
                ' rise in source order. To move a pair, keep both of its index entries;
                ' renumbering them would change which slots the caller sees filled.
                ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                ' CType converts the looked-up integer to the _ButtonType enumeration. CType does
                ' not range-check enum conversions, so a value with no named member passes through
                ' unchanged. The final size entry is shared by all three BuildFullButtonSize calls
                ' in this branch.
                ids(ConstantTable2.ConstantHashValue(301)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3016159), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(339))
                ids(ConstantTable2.ConstantHashValue(518)) = dialog1.FormatPlain(StringTable.GetString(3016315))
                ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3016310), StringTable.GetString(3016280), ConstantTable2.ConstantHashValue(339))
                ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3016258))
                ' BuildRangeButton takes a _RangeType, two StringTable texts and two table
                ' numbers. The Case 2 copy of this call keeps the same type, texts and first
                ' number but passes a different last entry, so the trailing number is what
                ' distinguishes otherwise identical range buttons across variants.
                ids(ConstantTable2.ConstantHashValue(12)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), StringTable.GetString(3020933), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2751))
                ids(ConstantTable2.ConstantHashValue(299)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3021209), StringTable.GetString(3021184), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(5308))
                ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3021188))
                ids(ConstantTable2.ConstantHashValue(15)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetString(3020142), StringTable.GetString(3020598), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                ids(ConstantTable2.ConstantHashValue(2)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3020660), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5309))
                ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3020728))
                ' The tool button is built from a _ToolButton value alone, with no text. Cases 0
                ' to 5 all pass the same table entry here; only the variant after End Select
                ' passes a different one.
                ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ids(ConstantTable2.ConstantHashValue(298)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3020705), StringTable.GetString(3018884))
                ' SavePage and the RestorePage three calls later enclose exactly one FormatRaw
                ' caption and one range button. A control added between them joins that enclosed
                ' span, and one added after RestorePage falls outside it, so keep insertions on
                ' the intended side of the pair.
                dialog1.SavePage()
                ' FormatRaw, not FormatPlain, produces the captions inside the saved span and the
                ' one just after it. Cases 0 and 2 keep this choice in the same places.
                ids(ConstantTable2.ConstantHashValue(43)) = dialog1.FormatRaw(StringTable.GetString(3018966))
                ' The second text entry here recurs on many range buttons in every variant, while
                ' the last number changes from button to button. This is why the last argument,
                ' not the texts, decides which value each such button stands for.
                ids(ConstantTable2.ConstantHashValue(42)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3019046), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5310))
                dialog1.RestorePage()
                ids(ConstantTable2.ConstantHashValue(296)) = dialog1.FormatRaw(StringTable.GetString(3019111))
                ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3019278), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5311))
                ids(ConstantTable2.ConstantHashValue(180)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3019460), StringTable.GetString(3019734), ConstantTable2.ConstantHashValue(339))
                ' This SetOffset pair comes right before the block that ends in LayoutDefault. The
                ' same two entries precede that block in cases 0 to 3, in Case 5, in the Case 4
                ' steps and in the final variant.
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' BuildLabelForIndex receives the same table entry that serves as the index of the
                ' group label stored inside the group just below. The argument and that slot index
                ' must change together, or the two no longer match.
                ids(ConstantTable2.ConstantHashValue(750)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' BeginGroup and EndGroup here enclose exactly one control, the group label. In
                ' the step-loop variants the two calls sit in different steps, so only the fixed
                ' variants keep the pair this close.
                dialog1.BeginGroup()
                ids(ConstantTable2.ConstantHashValue(16)) = dialog1.BuildGroupLabel()
                dialog1.EndGroup()
                ' LayoutDefault receives the whole ids array once the slots above are filled, so
                ' moving it before any of those writes changes what it can read. The labels built
                ' after it are not yet set when it runs.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), ids, dialog1)
                ids(ConstantTable2.ConstantHashValue(117)) = dialog1.BuildLabelA()
                ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                ' The FormatDefault result goes into the slot whose index equals the table entry
                ' assigned to nds. This ties this slot to the count returned to the caller.
                ids(ConstantTable2.ConstantHashValue(737)) = dialog1.FormatDefault()
                ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                ' These margins apply to the title run. The footer run further down resets them to
                ' the same pair before its MakeFooter call, so both runs start from identical
                ' margins in this branch.
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(206))
                ' MakeTitle and MakeFooter take the same argument shape. Titles pass
                ' ConstantHashValue(211) where footers pass ConstantHashValue(219), and the
                ' remaining numbers are identical. In this branch only the first title's text
                ' reappears as a footer; the second title has no matching footer.
                ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3041586), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3046721), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                ' BuildFullButtonHeight receives identical arguments in cases 0 to 5 and in the
                ' Case 4 steps. In every variant that calls LayoutPanel or LayoutGridB, it is the
                ' last control built before that call.
                ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043370), StringTable.GetString(3043365), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel receives ids once the title slots and the button above are set. In
                ' every variant that calls LayoutPanel, its last argument matches the second
                ' argument of the SetOffset call that follows, so change the two together.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5312), ids, dialog1, ConstantTable2.ConstantHashValue(116))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))
                ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(206))
                ' This footer reuses the first title's text entry and the shared numeric
                ' arguments, apart from the title-versus-footer entry noted at the titles.
                ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3041586), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                ' The second saved span holds a SetMargins call and three buttons. RestorePage
                ' then ends it, and LayoutColumns runs before the last three buttons, so those
                ' later buttons are built outside the span.
                dialog1.SavePage()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                ids(ConstantTable2.ConstantHashValue(85)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033853), StringTable.GetString(3033823))
                ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033914), StringTable.GetString(3020142))
                ids(ConstantTable2.ConstantHashValue(56)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033865), StringTable.GetString(3033980))
                dialog1.RestorePage()
                ' LayoutColumns sits between RestorePage and the final buttons in both Case 0 and
                ' Case 1, with the same three entries in each. Keep it after RestorePage so that
                ' it sees the span closed.
                dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
                ids(ConstantTable2.ConstantHashValue(57)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3032291), StringTable.GetString(3031282))
                ids(ConstantTable2.ConstantHashValue(59)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3056378), StringTable.GetString(3019046))
                ids(ConstantTable2.ConstantHashValue(274)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3061721), StringTable.GetString(3021209))
                ' Each numbered case ends with Return, so the exact-value block after End Select
                ' never runs for a selector matched here.
                Return

            ' Second variant: the Case 0 outline without the first saved span. The first buttons
            ' use a different size entry, there is an extra BuildLabelTextBasic slot, the panel
            ' has two titles and one footer, and the closing banks hold five buttons instead of
            ' six.
            Case 1
                caption_str = StringTable.GetString(3016059)
                ' nds comes from a different entry than in Case 0. As in cases 0, 2 and 3,
                ' FormatDefault later reuses this entry as its slot index.
                nds = ConstantTable2.ConstantHashValue(274)
                ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The caption cell uses a different StringTable text and a different second number
                ' from Case 0; the last argument is the same.
                ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5313), dialog1.FormatCaption(StringTable.GetString(3059766), ""), ConstantTable2.ConstantHashValue(708))
                ids(ConstantTable2.ConstantHashValue(296)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                ids(ConstantTable2.ConstantHashValue(298)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3016159), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(137))
                ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016315))
                ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3016310), StringTable.GetString(3016280), ConstantTable2.ConstantHashValue(137))
                ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3059734))
                ids(ConstantTable2.ConstantHashValue(12)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), StringTable.GetString(3020933), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2751))
                ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3021188))
                ids(ConstantTable2.ConstantHashValue(15)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetString(3020142), StringTable.GetString(3020598), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                ids(ConstantTable2.ConstantHashValue(2)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3020660), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5309))
                ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3020728))
                ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3019046), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5314))
                ' A ConstantHashValue(0) second argument sets this label apart from the later
                ' BuildLabelTextBasic, which passes ConstantHashValue(1) and a different third
                ' entry. Case 3 has the same extra label with its own third entry.
                ids(ConstantTable2.ConstantHashValue(6)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3059997), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3138))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The index-label slot here is ConstantHashValue(299), where Case 0 uses
                ' ConstantHashValue(750). The argument, however, still equals the group label's
                ' slot index.
                ids(ConstantTable2.ConstantHashValue(299)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                dialog1.BeginGroup()
                ids(ConstantTable2.ConstantHashValue(16)) = dialog1.BuildGroupLabel()
                dialog1.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), ids, dialog1)
                ids(ConstantTable2.ConstantHashValue(117)) = dialog1.BuildLabelA()
                ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                ' The FormatDefault slot index matches nds for this branch.
                ids(ConstantTable2.ConstantHashValue(274)) = dialog1.FormatDefault()
                ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(206))
                ' This branch titles its panel with the text entry that Cases 2 and 3 also use
                ' first, where Case 0 uses a different one.
                ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3046721), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043370), StringTable.GetString(3043365), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The last LayoutPanel argument is ConstantHashValue(218) here, and the SetOffset
                ' call that follows repeats it as its second argument, keeping the pairing
                ' described in Case 0.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5315), ids, dialog1, ConstantTable2.ConstantHashValue(218))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                ' Footer margins start from a different first entry than the title margins above.
                ' In Case 0, by contrast, both runs share one pair.
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                dialog1.SavePage()
                ' The closing span uses the same margins and three buttons as Case 0, followed by
                ' RestorePage and LayoutColumns.
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                ids(ConstantTable2.ConstantHashValue(85)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033853), StringTable.GetString(3033823))
                ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033914), StringTable.GetString(3020142))
                ids(ConstantTable2.ConstantHashValue(56)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033865), StringTable.GetString(3033980))
                dialog1.RestorePage()
                dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
                ids(ConstantTable2.ConstantHashValue(57)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3032291), StringTable.GetString(3031282))
                ids(ConstantTable2.ConstantHashValue(59)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3056378), StringTable.GetString(3019046))
                ' Return keeps the exact-value block from running for this selector.
                Return

            ' Third variant: Case 0 extended with typed and extra range buttons inside the first
            ' saved span and five titles whose texts the footers repeat in order. It ends with a
            ' bank of eleven buttons that follows SavePage with no RestorePage after it.
            Case 2
                caption_str = StringTable.GetString(3016059)
                nds = ConstantTable2.ConstantHashValue(737)
                ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(1309), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCellWithValue ends with ConstantHashValue(160), the same entry passed as
                ' the second SetPageVisibility argument above. Cases 0 and 1 pass
                ' ConstantHashValue(708) in that position.
                ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5290), dialog1.FormatCaption(StringTable.GetString(3016096), ""), ConstantTable2.ConstantHashValue(160))
                ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                ids(ConstantTable2.ConstantHashValue(301)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3016159), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(339))
                ids(ConstantTable2.ConstantHashValue(518)) = dialog1.FormatPlain(StringTable.GetString(3016315))
                ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3051367), StringTable.GetString(3016280), ConstantTable2.ConstantHashValue(339))
                ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3016258))
                ids(ConstantTable2.ConstantHashValue(12)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), StringTable.GetString(3020933), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(3654))
                ' This range button shares its type and texts with the Case 0 call but has a
                ' different last number.
                ids(ConstantTable2.ConstantHashValue(299)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3021209), StringTable.GetString(3021184), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(3660))
                ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3051398))
                ids(ConstantTable2.ConstantHashValue(15)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3049594), StringTable.GetString(3049556), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(5316))
                ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                ids(ConstantTable2.ConstantHashValue(2)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3049539), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5317))
                ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3020728))
                ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ids(ConstantTable2.ConstantHashValue(298)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3049876), StringTable.GetString(3049949))
                dialog1.SavePage()
                ids(ConstantTable2.ConstantHashValue(43)) = dialog1.FormatRaw(StringTable.GetString(3018966))
                ' BuildTypedButtonHeight takes a button type, a text, three table numbers, a
                ' second text and a final number. The two typed buttons in this span pass
                ' different final numbers, and a range button follows each one.
                ids(ConstantTable2.ConstantHashValue(4)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3050222), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4176), ConstantTable2.ConstantHashValue(5318), StringTable.GetString(3050189), ConstantTable2.ConstantHashValue(136))
                ids(ConstantTable2.ConstantHashValue(42)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3050258), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5319))
                ids(ConstantTable2.ConstantHashValue(147)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3050488), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5208), ConstantTable2.ConstantHashValue(5320), StringTable.GetString(3050441), ConstantTable2.ConstantHashValue(115))
                ' These five range buttons share ConstantHashValue(180) as their first number and
                ' differ in text and last number. The fourth also has its own range type and
                ' second text.
                ids(ConstantTable2.ConstantHashValue(110)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053793), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(5321))
                ids(ConstantTable2.ConstantHashValue(213)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053763), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(5322))
                ids(ConstantTable2.ConstantHashValue(111)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053866), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(4307))
                ids(ConstantTable2.ConstantHashValue(118)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3053828), StringTable.GetString(3053912), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(1855))
                ids(ConstantTable2.ConstantHashValue(108)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053902), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(1865))
                ' RestorePage ends the saved span, so everything from the FormatRaw caption down
                ' to here belongs to it.
                dialog1.RestorePage()
                ids(ConstantTable2.ConstantHashValue(296)) = dialog1.FormatRaw(StringTable.GetString(3053977))
                ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3019278), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(3666))
                ids(ConstantTable2.ConstantHashValue(180)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3054047), StringTable.GetString(3054120), ConstantTable2.ConstantHashValue(339))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ids(ConstantTable2.ConstantHashValue(750)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                dialog1.BeginGroup()
                ids(ConstantTable2.ConstantHashValue(16)) = dialog1.BuildGroupLabel()
                dialog1.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), ids, dialog1)
                ids(ConstantTable2.ConstantHashValue(117)) = dialog1.BuildLabelA()
                ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                ids(ConstantTable2.ConstantHashValue(737)) = dialog1.FormatDefault()
                ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                ' One margin pair serves both the title run and the footer run in this branch,
                ' since the footer SetMargins below passes the same two entries.
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer run repeats all five title texts in the same order, each in its own
                ' slot. Adding a title here therefore calls for a matching footer.
                ids(ConstantTable2.ConstantHashValue(112)) = dialog1.MakeTitle(StringTable.GetString(3054260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3054300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(30)) = dialog1.MakeTitle(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(107)) = dialog1.MakeTitle(StringTable.GetString(3052460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043370), StringTable.GetString(3043365), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The LayoutPanel last argument is ConstantHashValue(116), matched by the
                ' SetOffset that follows.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5269), ids, dialog1, ConstantTable2.ConstantHashValue(116))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))
                ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(10)) = dialog1.MakeFooter(StringTable.GetString(3054260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(66)) = dialog1.MakeFooter(StringTable.GetString(3054300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(102)) = dialog1.MakeFooter(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(9)) = dialog1.MakeFooter(StringTable.GetString(3052460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                ' SavePage is the last page call in this branch. Unlike Cases 0 and 1, no
                ' RestorePage or LayoutColumns follows, so all eleven closing buttons are built
                ' under the margins set next.
                dialog1.SavePage()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(85))
                ids(ConstantTable2.ConstantHashValue(85)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075104), StringTable.GetString(3033823))
                ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075194), StringTable.GetString(3020142))
                ids(ConstantTable2.ConstantHashValue(56)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033865), StringTable.GetString(3033980))
                ids(ConstantTable2.ConstantHashValue(274)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3061721), StringTable.GetString(3021209))
                ids(ConstantTable2.ConstantHashValue(57)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075209), StringTable.GetString(3031282))
                ids(ConstantTable2.ConstantHashValue(59)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075387), StringTable.GetString(3079358))
                ' Several closing buttons take as their second text an entry already used earlier
                ' in this branch. This button, for example, reuses the text of the range button
                ' stored at ids(ConstantTable2.ConstantHashValue(110)), and the next two reuse the
                ' texts of the range buttons stored after it.
                ids(ConstantTable2.ConstantHashValue(218)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3079327), StringTable.GetString(3053793))
                ids(ConstantTable2.ConstantHashValue(49)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3079610), StringTable.GetString(3053763))
                ids(ConstantTable2.ConstantHashValue(50)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3079607), StringTable.GetString(3053866))
                ids(ConstantTable2.ConstantHashValue(271)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3078189), StringTable.GetString(3078167))
                ids(ConstantTable2.ConstantHashValue(52)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3078321), StringTable.GetString(3078297))
                Return

            ' Fourth variant: Case 2 without the first saved span, plus an extra
            ' BuildLabelTextBasic slot. The panel has four title and footer pairs (the Case 2 pair
            ' with its second text is dropped), and the closing bank holds ten buttons.
            Case 3
                caption_str = StringTable.GetString(3016059)
                nds = ConstantTable2.ConstantHashValue(180)
                ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5323), dialog1.FormatCaption(StringTable.GetString(3059766), ""), ConstantTable2.ConstantHashValue(160))
                ids(ConstantTable2.ConstantHashValue(296)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                ids(ConstantTable2.ConstantHashValue(298)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3016159), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(137))
                ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016315))
                ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3051367), StringTable.GetString(3016280), ConstantTable2.ConstantHashValue(137))
                ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3059734))
                ids(ConstantTable2.ConstantHashValue(12)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), StringTable.GetString(3020933), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(3654))
                ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3051398))
                ids(ConstantTable2.ConstantHashValue(15)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3049594), StringTable.GetString(3049556), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(5316))
                ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                ids(ConstantTable2.ConstantHashValue(2)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3049539), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5317))
                ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3020728))
                ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' This typed button matches Case 2 except for its second text entry.
                ids(ConstantTable2.ConstantHashValue(4)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3050222), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4176), ConstantTable2.ConstantHashValue(5318), StringTable.GetString(3077565), ConstantTable2.ConstantHashValue(136))
                ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3050258), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(5324))
                ids(ConstantTable2.ConstantHashValue(147)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3050488), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5208), ConstantTable2.ConstantHashValue(5320), StringTable.GetString(3050441), ConstantTable2.ConstantHashValue(115))
                ids(ConstantTable2.ConstantHashValue(110)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053793), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(5321))
                ids(ConstantTable2.ConstantHashValue(213)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053763), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(5322))
                ids(ConstantTable2.ConstantHashValue(111)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053866), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(4307))
                ids(ConstantTable2.ConstantHashValue(118)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3053828), StringTable.GetString(3053912), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(1855))
                ids(ConstantTable2.ConstantHashValue(108)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3053902), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(1865))
                ' The extra label matches the Case 1 one except for its third entry.
                ids(ConstantTable2.ConstantHashValue(6)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3059997), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3662))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ids(ConstantTable2.ConstantHashValue(299)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                dialog1.BeginGroup()
                ids(ConstantTable2.ConstantHashValue(16)) = dialog1.BuildGroupLabel()
                dialog1.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), ids, dialog1)
                ids(ConstantTable2.ConstantHashValue(117)) = dialog1.BuildLabelA()
                ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                ' FormatDefault stores into the slot indexed by the same entry as nds in this
                ' branch.
                ids(ConstantTable2.ConstantHashValue(180)) = dialog1.FormatDefault()
                ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3054300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(30)) = dialog1.MakeTitle(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(107)) = dialog1.MakeTitle(StringTable.GetString(3052460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043370), StringTable.GetString(3043365), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel ends with ConstantHashValue(218), which the SetOffset that follows
                ' repeats.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5325), ids, dialog1, ConstantTable2.ConstantHashValue(218))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(66)) = dialog1.MakeFooter(StringTable.GetString(3054300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(102)) = dialog1.MakeFooter(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(9)) = dialog1.MakeFooter(StringTable.GetString(3052460), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                ' As in Case 2, no RestorePage follows this SavePage; the ten closing buttons are
                ' built under the margins set next.
                dialog1.SavePage()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(85))
                ids(ConstantTable2.ConstantHashValue(85)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075104), StringTable.GetString(3033823))
                ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075194), StringTable.GetString(3020142))
                ids(ConstantTable2.ConstantHashValue(56)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033865), StringTable.GetString(3033980))
                ids(ConstantTable2.ConstantHashValue(57)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075209), StringTable.GetString(3031282))
                ids(ConstantTable2.ConstantHashValue(59)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075387), StringTable.GetString(3079358))
                ids(ConstantTable2.ConstantHashValue(218)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3079327), StringTable.GetString(3053793))
                ids(ConstantTable2.ConstantHashValue(49)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3079610), StringTable.GetString(3053763))
                ids(ConstantTable2.ConstantHashValue(50)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3079607), StringTable.GetString(3053866))
                ids(ConstantTable2.ConstantHashValue(271)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3078189), StringTable.GetString(3078167))
                ids(ConstantTable2.ConstantHashValue(52)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3078321), StringTable.GetString(3078297))
                ' Return keeps the exact-value block from running for this selector.
                Return

            ' Fifth variant, run as a step loop. Each pass XORs state with a fixed table mask and
            ' dispatches on the result, so the next step is set by the value a case stores, not by
            ' the order of cases 171 to 192. For example, were the mask 6, a case storing 3 would
            ' select 3 Xor 6 = 5 on the next pass. Case 192 is the only exit, and any value that
            ' matches no case restarts from the seed.
            Case 4
                caption_str = StringTable.GetString(3016059)
                ' The seed is the same table entry that Case Else stores, so a value that matches
                ' no case restarts the walk at the first step rather than ending it.
                state = ConstantTable2.ConstantHashValue(2)
                Do
                    ' The XOR runs at the top of every pass, so each literal stored at the end of
                    ' a case is a pre-XOR value. A given literal always leads to the same next
                    ' case; retargeting a step means storing a literal whose XOR with the mask
                    ' equals the target label.
                    state = state Xor ConstantTable2.ConstantHashValue(633)
                    Select Case state
                        ' Two more footers finish the footer run. RestoreBackup then pairs with
                        ' the BackupPage taken in another step, before the last caption and a
                        ' SavePage that opens the span for the closing buttons.
                        Case 171
                            ids(ConstantTable2.ConstantHashValue(474)) = dialog1.MakeFooter(StringTable.GetString(3076137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(657)) = dialog1.MakeFooter(StringTable.GetString(3076741), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            dialog1.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                            dialog1.SavePage()
                            state = 8
                        ' RestoreBackup pairs with a BackupPage from another step. The caption and
                        ' button are built before LayoutGridB reads ids, and SetPageVisibility
                        ' then reuses LayoutGridB's fourth argument as its own second argument.
                        ' Case 5 calls SetOffset at this point instead.
                        Case 172
                            dialog1.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                            ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043370), StringTable.GetString(3043365), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4139), ids, dialog1, ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(1))
                            dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(1) <> 0)
                            state = 5
                        ' One range button is built here, and partA to partD are loaded with the
                        ' four texts that the five-part join step concatenates. A step that
                        ' reassigns any of these parts after this one and before that join changes
                        ' that button's text.
                        Case 173
                            ids(ConstantTable2.ConstantHashValue(71)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3076908), StringTable.GetString(3076871), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            partA = StringTable.GetString(3067349)
                            partB = StringTable.GetString(3066582)
                            partC = StringTable.GetString(3066665)
                            partD = StringTable.GetString(3066642)
                            state = 12
                        ' BeginGroup is called here, with no EndGroup in the same step. The
                        ' matching EndGroup sits in the step that runs LayoutDefault, so the group
                        ' covers whatever steps the dispatch order places between the two.
                        ' BuildLabelForIndex and the group label share the ConstantHashValue(28)
                        ' entry.
                        Case 174
                            ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                            ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            ids(ConstantTable2.ConstantHashValue(30)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                            dialog1.BeginGroup()
                            ids(ConstantTable2.ConstantHashValue(28)) = dialog1.BuildGroupLabel()
                            state = 14
                        ' Two of these five range buttons are repeated with identical arguments in
                        ' the five-part join step, in different slots. Two others have
                        ' counterparts in another step that differ only in their last number.
                        Case 175
                            ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066625), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            ids(ConstantTable2.ConstantHashValue(13)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066732), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            ids(ConstantTable2.ConstantHashValue(14)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066720), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            ids(ConstantTable2.ConstantHashValue(17)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3066724), StringTable.GetString(3066801), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            ids(ConstantTable2.ConstantHashValue(519)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3066769), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            state = 26
                        ' RestorePage and LayoutColumns end the span opened by SavePage in another
                        ' step. The button built before them belongs to the span, and the two
                        ' built after fall outside it.
                        Case 176
                            ids(ConstantTable2.ConstantHashValue(658)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3066841), StringTable.GetString(3066839))
                            dialog1.RestorePage()
                            dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(309))
                            ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3064892), StringTable.GetString(3064873))
                            ids(ConstantTable2.ConstantHashValue(301)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3061721), StringTable.GetString(3021209))
                            state = 119
                        ' partA is read but not set in this step: it holds whatever the last step
                        ' to assign it stored, and three steps do so. partB to partD are
                        ' overwritten here first. The joined text is appended to a fixed
                        ' StringTable prefix for the button's second text.
                        Case 177
                            partB = StringTable.GetString(3064835)
                            partC = StringTable.GetString(3065199)
                            partD = StringTable.GetString(3065236)
                            ' The array's upper bound is ConstantHashValue(6) minus one. Every
                            ' index entry written below must fall within it, or the assignment
                            ' throws IndexOutOfRangeException.
                            Dim shortParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                            shortParts(ConstantTable2.ConstantHashValue(0)) = partA
                            shortParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                            shortParts(ConstantTable2.ConstantHashValue(2)) = partB
                            ' The same separator entry goes between each pair of parts. Index
                            ' entries, not the order of these statements, decide the positions.
                            ' String.Concat on a String array treats any slot left Nothing as
                            ' empty, so unfilled slots add no text.
                            shortParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                            shortParts(ConstantTable2.ConstantHashValue(7)) = partC
                            shortParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3065739)
                            shortParts(ConstantTable2.ConstantHashValue(8)) = partD
                            joined = String.Concat(shortParts)
                            ids(ConstantTable2.ConstantHashValue(518)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3091668), StringTable.GetString(3091839) & joined, ConstantTable2.ConstantHashValue(264))
                            state = 24
                        ' The heading is built, then SavePage, then the footer margins and the
                        ' first two footers. The remaining footers come from other steps, so the
                        ' footer order depends on the dispatch order.
                        Case 178
                            ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                            dialog1.SavePage()
                            dialog1.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(206))
                            ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(773)) = dialog1.MakeFooter(StringTable.GetString(3091795), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 1
                        ' SetMargins is called once before SavePage and once after it with a
                        ' different first entry; titles built in later steps use whatever margins
                        ' are current when they run.
                        Case 179
                            ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                            ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                            dialog1.SetMargins(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(206))
                            dialog1.SavePage()
                            dialog1.SetMargins(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                            state = 15
                        ' These two range buttons match calls in the five-button step except for
                        ' their last numbers. The caption stored at ConstantHashValue(297) uses a
                        ' text entry that appears only in this variant.
                        Case 180
                            ids(ConstantTable2.ConstantHashValue(521)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3066724), StringTable.GetString(3066801), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            ids(ConstantTable2.ConstantHashValue(522)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3076908), StringTable.GetString(3076871), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                            ids(ConstantTable2.ConstantHashValue(25)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3049539), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(3665))
                            ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3092111))
                            state = 10
                        ' nds is set and ids resized here. Because ReDim discards the array, any
                        ' ids write made by a step that ran before this one is lost, and would
                        ' throw if ids started as Nothing. partA and partB receive the texts that
                        ' the three-part caption join reads.
                        Case 181
                            nds = ConstantTable2.ConstantHashValue(332)
                            ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                            dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(1527), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            partA = StringTable.GetString(3092265)
                            partB = StringTable.GetString(3092261)
                            state = 0
                        Case 182
                            ids(ConstantTable2.ConstantHashValue(739)) = dialog1.MakeFooter(StringTable.GetString(3054300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(332)) = dialog1.MakeFooter(StringTable.GetString(3021209), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            dialog1.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            dialog1.RestorePage()
                            dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                            state = 28
                        ' The three-part join reads partA and partB as last assigned and adds
                        ' partC here. The joined text becomes the caption cell in slot
                        ' ConstantHashValue(1), the slot the fixed variants also use for their
                        ' caption cell.
                        Case 183
                            partC = StringTable.GetString(3092235)
                            Dim titleParts(ConstantTable2.ConstantHashValue(15) - 1) As String
                            titleParts(ConstantTable2.ConstantHashValue(0)) = partA
                            titleParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                            titleParts(ConstantTable2.ConstantHashValue(2)) = partB
                            titleParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                            titleParts(ConstantTable2.ConstantHashValue(7)) = partC
                            joined = String.Concat(titleParts)
                            ' FormatCellWithValue's first argument is ConstantHashValue(1) here
                            ' and in Case 5, where cases 0 to 3 pass ConstantHashValue(2).
                            ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5326), dialog1.FormatCaption(joined, ""), ConstantTable2.ConstantHashValue(160))
                            ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                            ids(ConstantTable2.ConstantHashValue(6)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3016159), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(339))
                            state = 11
                        ' Four titles are built, then BackupPage is taken. The next state comes
                        ' from a table entry rather than a literal, so changing that entry
                        ' reroutes the walk without touching this code.
                        Case 184
                            ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(472)) = dialog1.MakeTitle(StringTable.GetString(3092364), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(528)) = dialog1.MakeTitle(StringTable.GetString(3054260), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            dialog1.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            state = ConstantTable2.ConstantHashValue(48)
                        ' EndGroup closes the group opened in another step. LayoutDefault then
                        ' reads ids, so every slot written by steps that ran earlier is visible to
                        ' it, and slots written by later steps are not.
                        Case 185
                            dialog1.EndGroup()
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(12), ids, dialog1)
                            ids(ConstantTable2.ConstantHashValue(11)) = dialog1.BuildLabelA()
                            ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                            ids(ConstantTable2.ConstantHashValue(471)) = dialog1.FormatDefault()
                            state = 4
                        ' RestorePage and LayoutColumns come before three more titles, which
                        ' therefore fall outside the span that was just closed.
                        Case 186
                            dialog1.RestorePage()
                            dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                            ids(ConstantTable2.ConstantHashValue(109)) = dialog1.MakeTitle(StringTable.GetString(3092420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(448)) = dialog1.MakeTitle(StringTable.GetString(3090553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ids(ConstantTable2.ConstantHashValue(72)) = dialog1.MakeTitle(StringTable.GetString(3090610), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 27
                        ' Five-part join: partA to partD are read as last assigned, partE is set
                        ' here, and the separator goes between the parts. The two range buttons
                        ' that follow repeat the exact arguments of two calls in the five-button
                        ' step but store into different slots.
                        Case 187
                            partE = StringTable.GetString(3090589)
                            Dim longParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                            longParts(ConstantTable2.ConstantHashValue(0)) = partA
                            longParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                            longParts(ConstantTable2.ConstantHashValue(2)) = partB
                            longParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                            longParts(ConstantTable2.ConstantHashValue(7)) = partC
                            longParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3065739)
                            longParts(ConstantTable2.ConstantHashValue(8)) = partD
                            longParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3065739)
                            longParts(ConstantTable2.ConstantHashValue(24)) = partE
                            joined = String.Concat(longParts)
                            ids(ConstantTable2.ConstantHashValue(152)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3091070), StringTable.GetString(3091839) & joined, ConstantTable2.ConstantHashValue(264))
                            ids(ConstantTable2.ConstantHashValue(398)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066732), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            ids(ConstantTable2.ConstantHashValue(520)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066720), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            state = 3
                        ' partA is set here to the text that the four-part join expects at its
                        ' start. The range buttons store into ConstantHashValue(24) and
                        ' ConstantHashValue(299), slots the fixed variants fill with other
                        ' controls.
                        Case 188
                            ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3016258))
                            ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), StringTable.GetString(3020933), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(3654))
                            ids(ConstantTable2.ConstantHashValue(299)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3021209), StringTable.GetString(3021184), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(3627))
                            ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3021188))
                            partA = StringTable.GetString(3091259)
                            state = 6
                        ' The tool button and a typed full button are built, then SavePage opens a
                        ' span containing a FormatRaw caption and a range button. The RestorePage
                        ' that closes it is in another step.
                        Case 189
                            ids(ConstantTable2.ConstantHashValue(329)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                            ids(ConstantTable2.ConstantHashValue(180)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3091231), StringTable.GetString(3091205))
                            dialog1.SavePage()
                            ids(ConstantTable2.ConstantHashValue(42)) = dialog1.FormatRaw(StringTable.GetString(3018966))
                            ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3019046), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(3625))
                            state = 9
                        ' RestorePage closes the span opened in another step before the next
                        ' caption and range button. The SetOffset at the end prepares the block
                        ' that leads to LayoutDefault.
                        Case 190
                            dialog1.RestorePage()
                            ids(ConstantTable2.ConstantHashValue(43)) = dialog1.FormatRaw(StringTable.GetString(3019111))
                            ids(ConstantTable2.ConstantHashValue(16)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3019278), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(3626))
                            ids(ConstantTable2.ConstantHashValue(274)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3091367), StringTable.GetString(3091455), ConstantTable2.ConstantHashValue(137))
                            dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                            state = 25
                        ' This step switches to its own margins and builds four buttons whose
                        ' second texts reuse captions from range buttons built elsewhere in this
                        ' variant.
                        Case 191
                            dialog1.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            ids(ConstantTable2.ConstantHashValue(194)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089785), StringTable.GetString(3089819))
                            ids(ConstantTable2.ConstantHashValue(55)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089876), StringTable.GetString(3066732))
                            ids(ConstantTable2.ConstantHashValue(51)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089973), StringTable.GetString(3066720))
                            ids(ConstantTable2.ConstantHashValue(563)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3088458), StringTable.GetString(3066724))
                            state = 7
                        ' This is the only step that leaves the loop: it builds the last two
                        ' buttons and returns, so no code after the loop runs for this variant.
                        Case 192
                            ids(ConstantTable2.ConstantHashValue(115)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033865), StringTable.GetString(3033980))
                            ids(ConstantTable2.ConstantHashValue(60)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075209), StringTable.GetString(3031282))
                            Return
                        ' A state matching no case is sent back to the seed, which restarts the
                        ' walk at its first step.
                        Case Else
                            state = ConstantTable2.ConstantHashValue(2)
                    End Select
                Loop

            ' Sixth variant: in one straight pass it makes many of the same calls found in the
            ' Case 4 steps, with mostly the same arguments. It differs in nds, an extra range
            ' button and typed button near the tool button, a SetOffset after LayoutGridB, and its
            ' closing buttons.
            Case 5
                caption_str = StringTable.GetString(3016059)
                nds = ConstantTable2.ConstantHashValue(448)
                ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                partA = StringTable.GetString(3092265)
                partB = StringTable.GetString(3092261)
                ' The three-argument String.Concat joins partA, the separator entry and partB. The
                ' matching Case 4 step also appends a third part.
                joined = String.Concat(partA, StringTable.GetString(3065739), partB)
                ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5327), dialog1.FormatCaption(joined, ""), ConstantTable2.ConstantHashValue(160))
                ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                ids(ConstantTable2.ConstantHashValue(6)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3016159), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(137))
                ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3059734))
                ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), StringTable.GetString(3020933), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(3654))
                ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3021188))
                ' partA to partD are reassigned after the caption cell is built, so that cell
                ' keeps the earlier two-part text while the four-part join uses the new values.
                partA = StringTable.GetString(3091259)
                partB = StringTable.GetString(3064835)
                partC = StringTable.GetString(3065199)
                partD = StringTable.GetString(3065236)
                ' The array's upper bound is ConstantHashValue(6) minus one. Slots not named by
                ' the index entries stay Nothing and add nothing to the joined text.
                Dim firstParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                firstParts(ConstantTable2.ConstantHashValue(0)) = partA
                firstParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                firstParts(ConstantTable2.ConstantHashValue(2)) = partB
                firstParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                firstParts(ConstantTable2.ConstantHashValue(7)) = partC
                firstParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3065739)
                firstParts(ConstantTable2.ConstantHashValue(8)) = partD
                joined = String.Concat(firstParts)
                ids(ConstantTable2.ConstantHashValue(518)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3091668), StringTable.GetString(3091839) & joined, ConstantTable2.ConstantHashValue(264))
                ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066625), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ids(ConstantTable2.ConstantHashValue(13)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066732), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ids(ConstantTable2.ConstantHashValue(14)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066720), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ids(ConstantTable2.ConstantHashValue(17)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3066724), StringTable.GetString(3066801), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ids(ConstantTable2.ConstantHashValue(519)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3066769), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ids(ConstantTable2.ConstantHashValue(71)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3076908), StringTable.GetString(3076871), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' All five parts are reloaded for the five-part join, which leaves the four-part
                ' join above unaffected.
                partA = StringTable.GetString(3067349)
                partB = StringTable.GetString(3066582)
                partC = StringTable.GetString(3066665)
                partD = StringTable.GetString(3066642)
                partE = StringTable.GetString(3090589)
                ' The upper bound is ConstantHashValue(25) minus one, and each index entry written
                ' below must fall within it.
                Dim secondParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                secondParts(ConstantTable2.ConstantHashValue(0)) = partA
                secondParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                secondParts(ConstantTable2.ConstantHashValue(2)) = partB
                secondParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                secondParts(ConstantTable2.ConstantHashValue(7)) = partC
                secondParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3065739)
                secondParts(ConstantTable2.ConstantHashValue(8)) = partD
                secondParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3065739)
                secondParts(ConstantTable2.ConstantHashValue(24)) = partE
                joined = String.Concat(secondParts)
                ' This full button's second text is the fixed prefix followed by the five-part
                ' join.
                ids(ConstantTable2.ConstantHashValue(152)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3091070), StringTable.GetString(3091839) & joined, ConstantTable2.ConstantHashValue(264))
                ids(ConstantTable2.ConstantHashValue(398)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066732), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ids(ConstantTable2.ConstantHashValue(520)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066720), StringTable.GetString(3066728), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ids(ConstantTable2.ConstantHashValue(521)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3066724), StringTable.GetString(3066801), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ids(ConstantTable2.ConstantHashValue(522)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3076908), StringTable.GetString(3076871), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                ids(ConstantTable2.ConstantHashValue(25)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3049539), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(4467), ConstantTable2.ConstantHashValue(3665))
                ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3095555))
                ids(ConstantTable2.ConstantHashValue(329)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3095646), StringTable.GetString(3020614), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(3606))
                ' This range button has its own type, texts and numbers, and it occupies slot
                ' ConstantHashValue(16), which cases 0 to 3 use for their group label. The group
                ' label in this variant lives at ConstantHashValue(28).
                ids(ConstantTable2.ConstantHashValue(16)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(20), _RangeType), StringTable.GetString(3095849), StringTable.GetString(3095928), ConstantTable2.ConstantHashValue(3430), ConstantTable2.ConstantHashValue(3616))
                ids(ConstantTable2.ConstantHashValue(298)) = dialog1.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3095915), StringTable.GetString(3095899), ConstantTable2.ConstantHashValue(316))
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ids(ConstantTable2.ConstantHashValue(30)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                dialog1.BeginGroup()
                ids(ConstantTable2.ConstantHashValue(28)) = dialog1.BuildGroupLabel()
                dialog1.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(12), ids, dialog1)
                ids(ConstantTable2.ConstantHashValue(11)) = dialog1.BuildLabelA()
                ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                ids(ConstantTable2.ConstantHashValue(471)) = dialog1.FormatDefault()
                ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                ' SavePage comes right after the heading and before the title margins. BackupPage,
                ' RestorePage and LayoutColumns then split the titles into a run of three before
                ' the column layout and three after it.
                dialog1.SavePage()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(472)) = dialog1.MakeTitle(StringTable.GetString(3092364), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                dialog1.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                dialog1.RestorePage()
                dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(1290), ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(109)) = dialog1.MakeTitle(StringTable.GetString(3092420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(448)) = dialog1.MakeTitle(StringTable.GetString(3090553), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(72)) = dialog1.MakeTitle(StringTable.GetString(3090610), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' RestoreBackup pairs with the BackupPage taken after the first three titles.
                dialog1.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043370), StringTable.GetString(3043365), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB receives ids after every title and the height button are set, and
                ' its last argument is ConstantHashValue(1).
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(5328), ids, dialog1, ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(1))
                ' SetOffset with these entries replaces the SetPageVisibility call that follows
                ' LayoutGridB in the Case 4 steps.
                dialog1.SetOffset(ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(206))
                ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                ' No margin call precedes these five footers here, and their texts only partly
                ' repeat the titles.
                ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(42)) = dialog1.MakeFooter(StringTable.GetString(3054454), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(43)) = dialog1.MakeFooter(StringTable.GetString(3054300), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(474)) = dialog1.MakeFooter(StringTable.GetString(3076137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(657)) = dialog1.MakeFooter(StringTable.GetString(3076741), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                ' SavePage opens a span of one margin call and five buttons, which the RestorePage
                ' after them closes.
                dialog1.SavePage()
                dialog1.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                ids(ConstantTable2.ConstantHashValue(194)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089785), StringTable.GetString(3089819))
                ids(ConstantTable2.ConstantHashValue(55)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089876), StringTable.GetString(3066732))
                ids(ConstantTable2.ConstantHashValue(51)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089973), StringTable.GetString(3066720))
                ids(ConstantTable2.ConstantHashValue(563)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3088458), StringTable.GetString(3066724))
                ids(ConstantTable2.ConstantHashValue(658)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3066841), StringTable.GetString(3066839))
                dialog1.RestorePage()
                ' LayoutColumns runs between RestorePage and the last four buttons, so those four
                ' fall outside the saved span.
                dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3096331), StringTable.GetString(3096438))
                ids(ConstantTable2.ConstantHashValue(59)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3087935), StringTable.GetString(3087904))
                ids(ConstantTable2.ConstantHashValue(115)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033865), StringTable.GetString(3033980))
                ids(ConstantTable2.ConstantHashValue(60)) = dialog1.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3075209), StringTable.GetString(3031282))
                ' Return keeps the exact-value block from running for this selector.
                Return
        End Select

        ' This point is reached only when the offset Select matched none of cases 0 to 5. Any
        ' selector other than ConstantHashValue(521) returns here with caption_str, nds and ids
        ' untouched, and raises no error.
        If maskValue <> ConstantTable2.ConstantHashValue(521) Then
            Return
        End If
        ' The caption is set before the loop, so it is assigned even before the step that resizes
        ' ids runs.
        caption_str = StringTable.GetString(3016059)

        ' This seventh variant uses the same step-loop scheme as Case 4 but with its own seed and
        ' mask. Its case labels, 170 to 193, therefore cannot be read against the Case 4 table; a
        ' literal stored here has meaning only under this loop's mask.
        Dim stepValue As Integer = ConstantTable2.ConstantHashValue(30)
        Do
            ' Each pass XORs the stored literal with this loop's mask before dispatch, so to
            ' retarget a step, store the literal whose XOR with the mask gives the wanted label.
            stepValue = stepValue Xor ConstantTable2.ConstantHashValue(636)
            Select Case stepValue
                ' BeginGroup opens a group here without closing it. The group label and EndGroup
                ' are in a separate step, so the group spans whatever steps the dispatch order
                ' puts between them.
                Case 170
                    ids(ConstantTable2.ConstantHashValue(304)) = dialog1.FormatPlain(StringTable.GetString(3042358))
                    ids(ConstantTable2.ConstantHashValue(3)) = dialog1.BuildLabelTextBasic(StringTable.GetString(3041423), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                    ids(ConstantTable2.ConstantHashValue(30)) = dialog1.BuildLabelForIndex(ConstantTable2.ConstantHashValue(28))
                    dialog1.BeginGroup()
                    stepValue = 14
                ' The five-part join goes into a BuildTypedButtonHeight call as its second text
                ' rather than being appended to a prefix. partA to partD come from whichever step
                ' last set them. The typed button's last argument is the same table entry used as
                ' the index of the range button stored right after it.
                Case 171
                    partE = StringTable.GetString(3090589)
                    Dim fullParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                    fullParts(ConstantTable2.ConstantHashValue(0)) = partA
                    fullParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                    fullParts(ConstantTable2.ConstantHashValue(2)) = partB
                    fullParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                    fullParts(ConstantTable2.ConstantHashValue(7)) = partC
                    fullParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3065739)
                    fullParts(ConstantTable2.ConstantHashValue(8)) = partD
                    fullParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3065739)
                    fullParts(ConstantTable2.ConstantHashValue(24)) = partE
                    joined = String.Concat(fullParts)
                    ids(ConstantTable2.ConstantHashValue(152)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3088119), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5332), ConstantTable2.ConstantHashValue(1874), joined, ConstantTable2.ConstantHashValue(398))
                    ' The second text comes from CStr on a table number rather than from
                    ' StringTable, a pattern shared by most range buttons in this variant.
                    ids(ConstantTable2.ConstantHashValue(398)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3088089), CStr(ConstantTable2.ConstantHashValue(149)), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                    stepValue = 15
                ' nds is set and ids resized here; any ids write from a step that ran before this
                ' one is discarded. partA receives the text that the two-part caption join reads.
                Case 172
                    nds = ConstantTable2.ConstantHashValue(448)
                    ReDim ids(nds + ConstantTable2.ConstantHashValue(1) - 1)
                    dialog1.SetPageVisibility(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                    partA = StringTable.GetString(3088221)
                    stepValue = 8
                ' partA to partD receive the four texts the five-part join reads. A step that
                ' changes them before that join runs alters the typed button's text.
                Case 173
                    PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(5333), ids, dialog1, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                    dialog1.SetOffset(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(191))
                    ids(ConstantTable2.ConstantHashValue(64)) = dialog1.TextHeadingE()
                    dialog1.SavePage()
                    stepValue = 2
                Case 174
                    partA = StringTable.GetString(3067349)
                    partB = StringTable.GetString(3066582)
                    partC = StringTable.GetString(3066665)
                    partD = StringTable.GetString(3066642)
                    stepValue = 27
                ' BuildSpacedButtonSimple passes an empty third text. Its last three numbers match
                ' the last three of BuildFullButtonHeight in the other variants, and its first
                ' text equals that call's second text.
                Case 175
                    ids(ConstantTable2.ConstantHashValue(109)) = dialog1.MakeTitle(StringTable.GetString(3088266), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ids(ConstantTable2.ConstantHashValue(448)) = dialog1.MakeTitle(StringTable.GetString(3086396), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ids(ConstantTable2.ConstantHashValue(307)) = dialog1.FormatPlain(StringTable.GetString(3046869))
                    ids(ConstantTable2.ConstantHashValue(48)) = dialog1.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3043365), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                    stepValue = 29
                Case 176
                    ids(ConstantTable2.ConstantHashValue(98)) = dialog1.BuildLabelC()
                    ids(ConstantTable2.ConstantHashValue(471)) = dialog1.FormatDefault()
                    ids(ConstantTable2.ConstantHashValue(27)) = dialog1.BuildLabelB()
                    ids(ConstantTable2.ConstantHashValue(136)) = dialog1.TextHeadingC()
                    stepValue = 6
                ' ConstantKeyValue is a separate lookup from ConstantHashValue. CStr turns
                ' whichever number either lookup returns into the text passed as the range
                ' button's second argument.
                Case 177
                    ids(ConstantTable2.ConstantHashValue(14)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3086724), CStr(ConstantTable2.ConstantHashValue(149)), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                    ids(ConstantTable2.ConstantHashValue(17)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3087006), CStr(ConstantTable2.ConstantKeyValue(0)), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                    ids(ConstantTable2.ConstantHashValue(519)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(66), _RangeType), StringTable.GetString(3066769), CStr(ConstantTable2.ConstantHashValue(149)), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                    ids(ConstantTable2.ConstantHashValue(71)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3076908), CStr(ConstantTable2.ConstantHashValue(32)), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                    stepValue = 30
                ' The footer run starts here. A footer margin pair is set and three footers are
                ' built; the rest come from other steps.
                Case 178
                    dialog1.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(206))
                    ids(ConstantTable2.ConstantHashValue(41)) = dialog1.MakeFooter(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ids(ConstantTable2.ConstantHashValue(42)) = dialog1.MakeFooter(StringTable.GetString(3087062), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ids(ConstantTable2.ConstantHashValue(43)) = dialog1.MakeFooter(StringTable.GetString(3087147), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ' The literal stored here is far above the others in this loop, but it still
                    ' only selects a case after XOR with the mask.
                    stepValue = 112
                ' These four texts match the ones Case 5 loads before its four-part join. The
                ' four-part join in another step reads them, provided no later step reassigns the
                ' parts first.
                Case 179
                    partA = StringTable.GetString(3091259)
                    partB = StringTable.GetString(3064835)
                    partC = StringTable.GetString(3065199)
                    partD = StringTable.GetString(3065236)
                    stepValue = 7
                ' This typed button uses ConstantHashValue(213) as its button type, where the
                ' other typed buttons pass ConstantHashValue(1). Its first text is an entry the
                ' fixed variants pass as a second text.
                Case 180
                    ids(ConstantTable2.ConstantHashValue(6)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3016210), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4110), ConstantTable2.ConstantHashValue(3631), StringTable.GetString(3087243), ConstantTable2.ConstantHashValue(309))
                    ids(ConstantTable2.ConstantHashValue(272)) = dialog1.FormatPlain(StringTable.GetString(3059734))
                    ids(ConstantTable2.ConstantHashValue(24)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(31), _RangeType), StringTable.GetString(3016441), CStr(ConstantTable2.ConstantKeyValue(277)), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(5330))
                    ids(ConstantTable2.ConstantHashValue(273)) = dialog1.FormatPlain(StringTable.GetString(3021188))
                    stepValue = 3
                ' BeginGroup and EndGroup here enclose only the second range button. This is the
                ' only group in the routine whose member is not a group label.
                Case 181
                    ids(ConstantTable2.ConstantHashValue(25)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3087351), CStr(ConstantTable2.ConstantKeyValue(95)), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(3573))
                    dialog1.BeginGroup()
                    ids(ConstantTable2.ConstantHashValue(299)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3087310), CStr(ConstantTable2.ConstantKeyValue(47)), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2909))
                    dialog1.EndGroup()
                    stepValue = 13
                ' The title margins and the first three titles are built here; further titles come
                ' from another step.
                Case 182
                    dialog1.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(206))
                    ids(ConstantTable2.ConstantHashValue(65)) = dialog1.MakeTitle(StringTable.GetString(3051123), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ids(ConstantTable2.ConstantHashValue(120)) = dialog1.MakeTitle(StringTable.GetString(3087147), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    ids(ConstantTable2.ConstantHashValue(472)) = dialog1.MakeTitle(StringTable.GetString(3092364), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    stepValue = 31
                ' The four-part join reads partA to partD as last assigned; the texts set in the
                ' four-text step are the ones expected. The typed button uses that join as its
                ' second text.
                Case 183
                    Dim shortParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                    shortParts(ConstantTable2.ConstantHashValue(0)) = partA
                    shortParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065739)
                    shortParts(ConstantTable2.ConstantHashValue(2)) = partB
                    shortParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3065739)
                    shortParts(ConstantTable2.ConstantHashValue(7)) = partC
                    shortParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3065739)
                    shortParts(ConstantTable2.ConstantHashValue(8)) = partD
                    joined = String.Concat(shortParts)
                    ids(ConstantTable2.ConstantHashValue(518)) = dialog1.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3088119), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5331), ConstantTable2.ConstantHashValue(1872), joined, ConstantTable2.ConstantHashValue(398))
                    ids(ConstantTable2.ConstantHashValue(8)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3066625), CStr(ConstantTable2.ConstantHashValue(149)), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                    ids(ConstantTable2.ConstantHashValue(13)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3088089), CStr(ConstantTable2.ConstantHashValue(149)), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                    stepValue = 1
                ' partA is read, not set, here; one of three steps supplies it, and which one ran
                ' most recently decides the caption cell's first part. The last
                ' FormatCellWithValue argument is ConstantHashValue(268), unlike the other
                ' variants.
                Case 184
                    partB = StringTable.GetString(3092261)
                    joined = String.Concat(partA, StringTable.GetString(3065739), partB)
                    ids(ConstantTable2.ConstantHashValue(1)) = dialog1.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5329), dialog1.FormatCaption(joined, ""), ConstantTable2.ConstantHashValue(268))
                    ids(ConstantTable2.ConstantHashValue(295)) = dialog1.FormatPlain(StringTable.GetString(3016079))
                    stepValue = 4
                ' RestoreBackup pairs with the BackupPage taken in another step, and the SavePage
                ' after the caption opens the span for the closing buttons.
                Case 185
                    ids(ConstantTable2.ConstantHashValue(657)) = dialog1.MakeFooter(StringTable.GetString(3066839), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    dialog1.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                    ids(ConstantTable2.ConstantHashValue(121)) = dialog1.FormatPlain(StringTable.GetString(3043345))
                    dialog1.SavePage()
                    stepValue = 11
                ' BuildButtonBasic takes a button type, two texts and two table numbers; every
                ' call in this variant passes ConstantHashValue(223) last. RestorePage then closes
                ' the span before LayoutColumns.
                Case 186
                    ids(ConstantTable2.ConstantHashValue(563)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3066724), StringTable.GetString(3085803), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                    ids(ConstantTable2.ConstantHashValue(658)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3066839), StringTable.GetString(3086074), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                    dialog1.RestorePage()
                    dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(309))
                    stepValue = 12
                ' This margin pair and the buttons that follow belong to the saved span opened in
                ' another step.
                Case 187
                    dialog1.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                    ids(ConstantTable2.ConstantHashValue(194)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3089819), StringTable.GetString(3107975), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                    ids(ConstantTable2.ConstantHashValue(55)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3066732), StringTable.GetString(3105620), ConstantTable2.ConstantHashValue(5334), ConstantTable2.ConstantHashValue(223))
                    ids(ConstantTable2.ConstantHashValue(51)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3066720), StringTable.GetString(3111960), ConstantTable2.ConstantHashValue(3591), ConstantTable2.ConstantHashValue(223))
                    stepValue = 10
                ' These four buttons come after LayoutColumns and outside the saved span, each
                ' with its own third number and the shared last entry.
                Case 188
                    ids(ConstantTable2.ConstantHashValue(58)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3088266), StringTable.GetString(3112103), ConstantTable2.ConstantHashValue(5275), ConstantTable2.ConstantHashValue(223))
                    ids(ConstantTable2.ConstantHashValue(59)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3112218), StringTable.GetString(3122133), ConstantTable2.ConstantHashValue(5335), ConstantTable2.ConstantHashValue(223))
                    ids(ConstantTable2.ConstantHashValue(115)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3033980), StringTable.GetString(3128383), ConstantTable2.ConstantHashValue(2493), ConstantTable2.ConstantHashValue(223))
                    ids(ConstantTable2.ConstantHashValue(60)) = dialog1.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3128372), StringTable.GetString(3128320), ConstantTable2.ConstantHashValue(5336), ConstantTable2.ConstantHashValue(223))
                    stepValue = 113
                ' This variant's tool button uses a different table entry than cases 0 to 5. The
                ' SetOffset at the end prepares the block that leads to LayoutDefault.
                Case 189
                    ids(ConstantTable2.ConstantHashValue(297)) = dialog1.FormatPlain(StringTable.GetString(3128443))
                    ids(ConstantTable2.ConstantHashValue(42)) = dialog1.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                    ids(ConstantTable2.ConstantHashValue(7)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3116126), StringTable.GetString(3053912), ConstantTable2.ConstantHashValue(2420), ConstantTable2.ConstantHashValue(2910))
                    dialog1.SetOffset(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                    stepValue = 26
                ' The group label and EndGroup close the group opened by BeginGroup in another
                ' step. LayoutDefault then reads every slot filled by the steps that ran before
                ' it.
                Case 190
                    ids(ConstantTable2.ConstantHashValue(28)) = dialog1.BuildGroupLabel()
                    dialog1.EndGroup()
                    PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(12), ids, dialog1)
                    ids(ConstantTable2.ConstantHashValue(11)) = dialog1.BuildLabelA()
                    stepValue = 0
                ' These three range buttons mirror calls in another step except for their slots
                ' and last numbers.
                Case 191
                    ids(ConstantTable2.ConstantHashValue(520)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3086724), CStr(ConstantTable2.ConstantHashValue(149)), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                    ids(ConstantTable2.ConstantHashValue(521)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3087006), CStr(ConstantTable2.ConstantKeyValue(0)), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                    ids(ConstantTable2.ConstantHashValue(522)) = dialog1.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3076908), CStr(ConstantTable2.ConstantHashValue(32)), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                    ids(ConstantTable2.ConstantHashValue(282)) = dialog1.FormatPlain(StringTable.GetString(3020549))
                    stepValue = 5
                ' BackupPage is taken before RestorePage and LayoutColumns, and the RestoreBackup
                ' that pairs with it is in another step.
                Case 192
                    dialog1.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                    dialog1.RestorePage()
                    dialog1.LayoutColumns(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                    ids(ConstantTable2.ConstantHashValue(474)) = dialog1.MakeFooter(StringTable.GetString(3076137), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    stepValue = 9
                ' The only exit from this loop; every control this variant builds must come from
                ' steps reached before it.
                Case 193
                    Return
                ' A value that matches no case is sent back to the seed, which restarts the walk
                ' at its first step.
                Case Else
                    stepValue = ConstantTable2.ConstantHashValue(30)
            End Select
        Loop
    End Sub
End Module
