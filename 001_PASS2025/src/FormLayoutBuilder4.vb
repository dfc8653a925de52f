''' <summary>
''' Builds the item layouts for every selection panel kind. Each kind writes a fixed set of slots in
''' the items array. Slots it does not assign stay Nothing after the ReDim.
''' </summary>
Module FormLayoutBuilder4
    ''' <summary>
    ''' title, maxIndex and items are outputs, passed ByRef so the caller sees the new title, the
    ''' new upper bound and the re-created array. panel is also ByRef, so changes made through it
    ''' reach the caller's variable even if PanelState is a structure. formId is only read. When it
    ''' matches no case, nothing is assigned and every output keeps the value the caller passed in.
    ''' </summary>
    Public Sub BuildFormControls(ByRef formId As Integer, ByRef title As String, ByRef maxIndex As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' The kind is formId minus a base constant, so the kinds run from 0 to 9 above that base.
        ' A formId below the base, or more than nine above it, builds no layout.
        Select Case formId - ConstantTable2.ConstantHashValue(2775)
            ' Kind 0 is the only kind that calls BuildSheetColumn twice, filling both slot 164 and
            ' slot 166. Kinds 1, 2 and 6 fill slot 164 only, kind 5 fills slot 166 only, and kinds
            ' 3, 4, 7, 8 and 9 build no sheet column. Kind 0 is also the only kind from 0 to 6
            ' with no SavePage call between its footers and its buttons, so a block copied in from
            ' kinds 1 to 6 brings a call this kind does not otherwise make.
            Case 0
                ' Kinds 0, 1, 2, 5, 6, 7 and 8 all take their title from this same text entry,
                ' while kinds 3, 4 and 9 share a different one. The title therefore cannot tell
                ' the kinds apart, and a caller that needs to know which layout was built has to
                ' go by formId.
                title = StringTable.GetText(921855)
                '振替伝票選択
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ' ReDim without Preserve drops whatever the caller's array held and gives maxIndex
                ' + 1 slots, numbered 0 through maxIndex; for example, ReDim items(10) gives 11
                ' slots. Every index used below must stay within that bound, or the assignment
                ' throws IndexOutOfRangeException.
                ReDim items(maxIndex)
                ' The sheet is prepared before any item is built. The third argument is True only
                ' when that constant is nonzero.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                ' slipText is read exactly once, as the source handed to ResolveText two
                ' statements below. It is declared inside this Case arm, so other kinds cannot see
                ' it, and kinds 1, 3, 4 and 5 can declare their own sheetText for the same role
                ' without a clash.
                Dim slipText As String
                slipText = StringTable.GetText(921959)    ' 伝票共通-資料
                ' The source text goes through ResolveText with an empty second argument before it
                ' is formatted. Kind 1 passes its sheet text in directly.
                items(ConstantTable2.ConstantHashValue(4)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2776), panel.ResolveText(slipText, ""), ConstantTable2.ConstantHashValue(115))

                ' Both sheet columns in this kind pass key 278 second and keys 0 and 1 as the last
                ' two arguments; only the text and the third key change. Kinds 1, 2, 5 and 6 keep
                ' the same last two keys but pass key 8 third and a second key of their own, so a
                ' change to the trailing pair here usually belongs in those kinds as well.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildSheetColumn(StringTable.GetText(922037), ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))  ' 伝票共通
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildSheetColumn(StringTable.GetText(922096), ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))  ' 伝票共通
                ' FormatPlain takes nothing but the looked-up text, so slots 23 and 147 carry no
                ' size or position keys of their own. Kinds 7, 8 and 9 format these same two texts
                ' again, in slots 238 and 523 and in the opposite order, beside their header cell.
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetText(922226))
                items(ConstantTable2.ConstantHashValue(147)) = panel.FormatPlain(StringTable.GetText(922251))
                ' The second argument here is the same text used for the first title, footer and
                ' button further down. Kind 0 repeats it in those places, and the next range
                ' button does the same with its own text.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(922329), StringTable.GetText(922322), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' This range button and the one before it reappear in kinds 7, 8 and 9, in slots
                ' 112 and 9. The slot-9 copy there keeps every argument of the slot-25 button
                ' here, while the slot-112 copy keeps this button's texts and first four arguments
                ' but ends with key 2173 instead of key 176. The fourth argument, key 43, is
                ' shared with the range buttons in slots 2 and 12 below.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(922327), StringTable.GetText(922318), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' The same text is formatted into slot 135 by kinds 1, 2, 5 and 6, while kinds 3
                ' and 4 put a different text in that slot. Only kind 0 places it in slot 110,
                ' ahead of the range button in slot 6.
                items(ConstantTable2.ConstantHashValue(110)) = panel.FormatPlain(StringTable.GetText(922307))
                ' Key 274 as the fourth argument also appears in the slot-15 range button of every
                ' kind from 1 to 6, where the leading key is 66 instead of 88.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetText(922400), StringTable.GetText(922391), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(617))
                ' Kinds 7, 8 and 9 format this same text as well, but into slot 116; here it sits
                ' in slot 102, just ahead of the tool button.
                items(ConstantTable2.ConstantHashValue(102)) = panel.FormatPlain(StringTable.GetText(922480))
                ' BuildToolButtonBasic takes a single key. Kinds 7, 8 and 9 make this exact call
                ' too, but store the result in slot 6, and they call it with key 1 for their other
                ' tool buttons.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(949349), StringTable.GetText(949455), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2777))
                ' BuildTypedButtonHeight takes a leading key, a label text, a key, two more keys,
                ' a second text and a height key. Here the second text comes straight from the
                ' string table; kinds 7 and 8 pass a ResolveText result in that place, and kinds 3
                ' and 4 pass an empty string.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(949561), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2778), ConstantTable2.ConstantHashValue(2779), StringTable.GetText(949546), ConstantTable2.ConstantHashValue(158))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(947269), StringTable.GetText(947375), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2780))
                ' The range buttons of this block group by their fourth argument: slots 24, 2 and
                ' 12 share key 43, slots 15 and 1 share key 631, and slots 25, 6 and 7 each use a
                ' key of their own. The last argument is different for every range button in this
                ' kind, so it is the argument that tells them apart.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(947505), StringTable.GetText(947626), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(2781))
                items(ConstantTable2.ConstantHashValue(1)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(7), StringTable.GetText(947724), StringTable.GetText(939281), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(2782))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(939267), StringTable.GetText(939352), ConstantTable2.ConstantHashValue(1031), ConstantTable2.ConstantHashValue(2783))

                ' Every kind calls SetItemArea before its list block. Keep the call ahead of the
                ' list items that follow.
                panel.SetItemArea(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' The same text opens the list block in every kind, but its slot moves: slot 111
                ' here, slot 138 in kinds 1 to 6 and slot 245 in kinds 7 to 9. Code that reads
                ' this heading back out of items has to know which kind built the array.
                items(ConstantTable2.ConstantHashValue(111)) = panel.FormatPlain(StringTable.GetText(939343))
                ' Kinds 0 to 6 make this call with the same three arguments into slot 3. Kinds 7
                ' to 9 use a different text and last key and store the label in slot 681, leaving
                ' slot 3 for a title.
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The key passed here, 16, is the same key that indexes the slot BuildRowAdd fills
                ' a few statements below. If the row item moves to another slot, this argument is
                ' the other place to look. Kinds 7 to 9 do not make this call, and their slot 16
                ' holds a FormatRaw text.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                ' BeginRowAdd and EndRowAdd bracket the single BuildRowAdd call. Keep the three
                ' together and in this order.
                panel.BeginRowAdd()
                ' BuildRowAdd takes no arguments, so what it builds depends only on the state
                ' panel carries from the BeginRowAdd call before it. Kinds 7 to 9 put a
                ' BuildButtonSimple call with an empty first text in this position instead, stored
                ' in slot 271.
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                ' LayoutDefault receives the items built so far, so the list block has to be
                ' complete before this call. The labels and titles below are built after it.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                ' After the default layout, kind 0 places BuildLabelA, BuildLabelC and
                ' TextHeadingC in slots 11, 209 and 118. Kinds 1 to 6 use slots 117, 98 and 328
                ' for the same calls, and kinds 7 to 9 use 191, 98 and 309, so these calls cannot
                ' be copied between kinds without changing their slots.
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                ' This slot is the same constant as maxIndex, so it is the last slot of the array
                ' and the highest index any item in this kind may use.
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                ' BuildLabelB goes into slot 27 in kinds 0 to 6. Kinds 7 to 9 move it to slot 678
                ' and use slot 27 for a tool button.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(118)) = panel.TextHeadingC()
                ' The title rows all share the same size arguments and differ only in their text.
                ' The same texts come back as footers and buttons later in this kind.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The last three arguments are all key 0 in kinds 0 to 6. Kinds 7, 8 and 9 pass
                ' topOffset, key 0 and a width variable in those three places, so a title copied
                ' from there into this kind has to swap the two variables for key 0.
                items(ConstantTable2.ConstantHashValue(340)) = panel.MakeTitle(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetText(939465), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeTitle(StringTable.GetText(939456), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(9)) = panel.MakeTitle(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' These slot keys hold other sorts of item in other kinds: slot 112 is a footer in
                ' kinds 1 to 3, and slot 9 is a range button in kinds 7 to 9. Slot keys carry no
                ' meaning that is shared across kinds.
                items(ConstantTable2.ConstantHashValue(10)) = panel.MakeTitle(StringTable.GetText(939548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(112)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(113)) = panel.MakeTitle(StringTable.GetText(939526), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The same text precedes the last button before LayoutPanel in every kind: slot
                ' 108 here, slot 329 in kinds 1 to 6 and slot 1009 in kinds 7 to 9.
                items(ConstantTable2.ConstantHashValue(108)) = panel.FormatPlain(StringTable.GetText(939643))
                ' Kinds 1 to 9 build this button with BuildSpacedButtonSimple, passing this call's
                ' second text first, an empty string after it and keys 216, 187, 0 and 141.
                ' BuildFullButtonHeight here takes another text ahead of the shared one and keys
                ' 187, 0 and 141, so the shared keys sit in different argument positions.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939629), StringTable.GetText(939621), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel's last argument and the second argument of the SetItemArea call
                ' after it are the same constant. Keep the two in step when changing either one.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2784), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))

                ' TextHeadingE goes into slot 64 in kinds 0 to 6 but into slot 166 in kinds 7 to
                ' 9; kinds 7 and 8 use slot 64 for a title.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                ' These margins apply to the footers that follow. The footers reuse the title
                ' texts with a different fourth argument from the titles.
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                '振替伝票選択ダブルクリック選択結果

                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(220)) = panel.MakeFooter(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The third footer takes a text that no title in this kind uses. The same text is
                ' the second text of the button in slot 58, whose first text is the third title's
                ' text.
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeFooter(StringTable.GetText(939596), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer slots here, 41, 220, 212, 524, 46, 47 and 44, are all different from
                ' the title slots above, so each title and its footer remain separate items in the
                ' array.
                items(ConstantTable2.ConstantHashValue(524)) = panel.MakeFooter(StringTable.GetText(939456), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(46)) = panel.MakeFooter(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetText(939548), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(44)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                ' Kinds 0 to 6 all format this text into slot 121 after their footers. Kinds 7 to
                ' 9 use slot 121 for a title and put a different text into slot 1000 at this
                ' point.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                ' A separate SetMargins call comes before the button row. Each block in this kind
                ' sets its own margins.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(959256), StringTable.GetText(965633), ConstantTable2.ConstantHashValue(2785), ConstantTable2.ConstantHashValue(223))
                ' Every BuildButtonBasic call in the file passes key 7 first and key 223 last, so
                ' only the two texts and the fourth key vary. Within one kind the fourth keys are
                ' all different; no two buttons built in the same kind share one.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(965751), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2786), ConstantTable2.ConstantHashValue(223))
                ' Slots 115 and 51 take the texts of the first two titles as their first text and
                ' end with keys 224 and 225. Kinds 7 to 9 build the first of these with identical
                ' arguments in slot 59, and the second with the same first text and keys in slot
                ' 117.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922329), StringTable.GetText(953104), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922327), StringTable.GetText(922226), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' This button takes the third title's text first and the third footer's text
                ' second, the one place in kind 0 where those two differing texts meet.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939465), StringTable.GetText(939596), ConstantTable2.ConstantHashValue(2787), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939456), StringTable.GetText(953236), ConstantTable2.ConstantHashValue(2788), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939579), StringTable.GetText(951387), ConstantTable2.ConstantHashValue(2789), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939548), StringTable.GetText(951584), ConstantTable2.ConstantHashValue(2790), ConstantTable2.ConstantHashValue(223))
                ' This last button takes the text that closes the footer list. Kinds 1, 2, 5 and 6
                ' build a button with the same two texts in slot 115, each with key 2806 in place
                ' of key 2791.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(2791), ConstantTable2.ConstantHashValue(223))
            ' Kinds 1 and 2 build the same slots in the same order. They differ only in some texts
            ' and constant arguments, so a change to one usually belongs in the other as well.
            Case 1
                title = StringTable.GetText(921855)
                '都道府県選択
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ' maxIndex and this ReDim bound use the same key, 218, in every kind from 0 to 6,
                ' so all seven arrays have the same length. Kinds 7 to 9 size theirs with key 708
                ' instead.
                ReDim items(maxIndex)
                ' Every SetPageVisibility call in the file passes key 160 second and the same
                ' True-or-False expression third; only the first key changes. Kinds 1 and 3 share
                ' key 1290, kinds 5 and 6 share key 353, and kinds 7 and 8 share key 364.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1290), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                Dim sheetText As String
                ' sheetText is held in a local only long enough to pass it to FormatCellWithValue
                ' below. Kinds 2 and 6 look their text up inline in the call itself, which has the
                ' same effect.
                sheetText = StringTable.GetText(951590)   ' 都道府県選択-資料
                ' The sheet text is passed as it is here, without going through ResolveText as in
                ' kind 0.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2792), sheetText, ConstantTable2.ConstantHashValue(278))

                ' The calls from here up to SetItemArea follow the slot sequence 164, 82, 12, 135,
                ' 15, 137, 25, 24, 36, 8, 80 and 81, which kind 2 repeats exactly. Kinds 4 to 6
                ' replace slots 137, 25 and 24 with slots 303 and 6; kinds 3 and 4 drop the sheet
                ' column and add slot 4; and kind 5 uses slot 166 for its column.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildSheetColumn(StringTable.GetText(951553), ConstantTable2.ConstantHashValue(579), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))  ' 都道府県選択
                ' This text goes into slot 82 in kinds 1 to 6. In kinds 7 to 9 slot 82 holds a
                ' range button, so the slot cannot be read as text across all kinds.
                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatPlain(StringTable.GetText(951632))
                ' Kinds 3, 4 and 5 make this call with identical arguments. Kinds 2 and 6 change
                ' only the last key, to 2808, so that key is what separates the two groups.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(26), StringTable.GetText(951627), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2793))
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(922307))
                ' Every kind from 1 to 6 builds slot 15 with keys 66, 274 and 2794 and this same
                ' first text; only the second text changes from kind to kind, and kinds 1 and 2
                ' share it.
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(66), StringTable.GetText(952198), StringTable.GetText(950524), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2794))
                ' Kinds 1, 2 and 3 follow this text with the two range buttons in slots 25 and 24.
                ' Kinds 4, 5 and 6 build no slot 137, 25 or 24; at this point they put a text in
                ' slot 303 and a single range button in slot 6.
                items(ConstantTable2.ConstantHashValue(137)) = panel.FormatPlain(StringTable.GetText(950512))
                ' The leading key 31 and the fourth key 2153 are shared with the slot-25 buttons
                ' of kinds 2 and 3, and key 2153 also appears in the slot-12 button above. Only
                ' the last key changes between kinds 1 and 2.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(957184), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2795))
                ' Key 1956 as the fourth argument marks the slot-24 button in kinds 1 to 3 and the
                ' slot-6 button in kinds 4 to 6.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(158), StringTable.GetText(976123), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2796))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetText(976418))
                ' Kind 5 builds slot 8 with exactly these arguments. Kinds 3 and 4 keep the first
                ' text and key 2797 but change the leading key to 2821, the second text, and the
                ' last key to 2822.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(976392), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2798))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(976512))
                ' Key 2797 as the fourth argument is shared by the slot-8 and slot-81 buttons
                ' here. Kind 5 repeats this button with a different second text, and kinds 7 and 9
                ' build a BuildRangeButtonText item in slot 118 with the same leading key and
                ' first text.
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(976686), StringTable.GetText(976663), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2799))
                ' Kinds 1 to 6 all set the item area with keys 245 and 206 before their list
                ' block. Kind 0 passes key 146 first, and kinds 7 to 9 pass keys 85 and 1309.
                panel.SetItemArea(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                ' Kinds 1 to 6 pass key 2 first to LayoutDefault, while kinds 0, 7, 8 and 9 pass
                ' key 0. That first key is the only argument that changes; the items array and
                ' panel are always the same variables.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(328)) = panel.TextHeadingC()

                ' These margins are set again in the same way before the footers. Each block sets
                ' its own margins rather than relying on the previous call.
                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択結果
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Each title text here comes back twice more in this kind, once as a footer and
                ' once as the first text of a button. The slots pair up as 65, 41 and 56; 120, 102
                ' and 57; 9, 112 and 55; 66, 107 and 59; and 339, 34 and 115. A text change in one
                ' of the three places needs the matching change in the other two.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(976892), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(9)) = panel.MakeTitle(StringTable.GetText(976880), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This closing title text is shared with kinds 2, 5 and 6, and in all four kinds
                ' it is also the first text of the closing button in slot 115.
                items(ConstantTable2.ConstantHashValue(339)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(939643))
                ' The third argument is a literal empty string here and in every later kind that
                ' builds this button, so the spaced button carries only one text of its own.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' As in kind 0, the last argument here matches the second argument of the
                ' SetItemArea call that follows.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2800), items, panel, ConstantTable2.ConstantHashValue(116))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択ダブルクリック選択結果
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(976892), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetText(976880), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                ' The page is saved after the footers and before the buttons. Keep new footer
                ' items above this call and new buttons below it.
                panel.SavePage()

                ' The second margin key changes from 206 to 309 for the button block while the
                ' first stays at key 32. Kind 0 makes the same switch to key 309 but moves its
                ' first key from 146 to 141, and kinds 7 to 9 call SetLeftMargin with a single key
                ' instead.
                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(975133), StringTable.GetText(975294), ConstantTable2.ConstantHashValue(2801), ConstantTable2.ConstantHashValue(223))
                ' Kinds 1 to 6 build slot 58 with identical arguments. Kinds 7 and 8 build slot 58
                ' with the same two texts but key 2214 fourth, so this button crosses both groups
                ' of kinds.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                ' Slot 56 also has identical arguments in kinds 1 to 6, pairing the first title's
                ' text with the same second text and key 2802.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976772), StringTable.GetText(966716), ConstantTable2.ConstantHashValue(2802), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976872), StringTable.GetText(967364), ConstantTable2.ConstantHashValue(2803), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976892), StringTable.GetText(967443), ConstantTable2.ConstantHashValue(2804), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976880), StringTable.GetText(967593), ConstantTable2.ConstantHashValue(2805), ConstantTable2.ConstantHashValue(223))
                ' Kinds 1, 2, 5 and 6 build this closing button with identical arguments. Kinds 3
                ' and 4 use slot 115 for a button with other texts and key 2831, while kind 0
                ' carries these two texts in slot 54 and kinds 7 and 9 in slot 51.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(2806), ConstantTable2.ConstantHashValue(223))
            ' The same layout as kind 1, with its own sheet text, column width argument and a few
            ' different texts and constants.
            Case 2
                title = StringTable.GetText(921855)
                '都道府県選択
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ReDim items(maxIndex)
                ' Kind 2 is the only kind that passes key 1304 first; its other two arguments
                ' match every other SetPageVisibility call.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1304), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                ' Apart from the looked-up text, this call differs from kind 1's only in its
                ' second key, 2807 instead of 2792. Both pass key 0 first and key 278 last.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2807), StringTable.GetText(973854), ConstantTable2.ConstantHashValue(278))

                ' Only the text and the second key, 575 here against 579 in kind 1, separate this
                ' column from kind 1's.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildSheetColumn(StringTable.GetText(973824), ConstantTable2.ConstantHashValue(575), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatPlain(StringTable.GetText(951632))
                ' The last key, 2808, is what separates this button from kind 1's; kind 6 uses the
                ' same key in the same slot.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(26), StringTable.GetText(951627), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2808))
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(922307))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(66), StringTable.GetText(952198), StringTable.GetText(950524), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2794))
                items(ConstantTable2.ConstantHashValue(137)) = panel.FormatPlain(StringTable.GetText(950512))
                ' Kinds 1, 2 and 3 each end this button with a key of their own, 2795, 2809 and
                ' 2819, and kind 3 also changes the second text.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(957184), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2809))
                ' Among the range buttons, only this one and the one in slot 8 change their texts
                ' relative to kind 1. Keys 158 and 1956 stay as in kind 1, and the last key moves
                ' to 2810.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(158), StringTable.GetText(973894), StringTable.GetText(992575), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2810))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetText(992561))
                ' Kind 6 builds slot 8 with the same keys and first text but a different second
                ' text. Both start from key 2045, where kinds 1 and 5 use key 31.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(2045), StringTable.GetText(992664), StringTable.GetText(947375), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2811))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(976512))
                ' The last key, 2812, is shared with kind 6's slot-81 button, while kind 1 uses
                ' key 2799.
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(976686), StringTable.GetText(976663), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2812))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(328)) = panel.TextHeadingC()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択結果
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unlike kind 1, the title in slot 66 is built before the one in slot 9 and
                ' carries a different text. The pairing still holds: that text also goes to the
                ' footer in slot 107 and the button in slot 59, so all three change together.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(976892), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(992724), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(9)) = panel.MakeTitle(StringTable.GetText(976880), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(339)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(939643))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Each kind passes its own first key to LayoutPanel, and no two kinds in this file
                ' share one, while the items array and panel are always the same variables. Kinds
                ' 1 to 6 pass key 116 last, kind 0 passes key 85, and kinds 7 to 9 pass key 218.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2813), items, panel, ConstantTable2.ConstantHashValue(116))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択ダブルクリック選択結果
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(976892), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(992724), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetText(976880), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                panel.SavePage()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(975133), StringTable.GetText(993098), ConstantTable2.ConstantHashValue(2814), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976772), StringTable.GetText(966716), ConstantTable2.ConstantHashValue(2802), ConstantTable2.ConstantHashValue(223))
                ' Kind 6 builds this slot-59 button with identical arguments, and in both kinds
                ' its first text is the one used by the slot-66 title and the slot-107 footer.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(992724), StringTable.GetText(991288), ConstantTable2.ConstantHashValue(2815), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976892), StringTable.GetText(967443), ConstantTable2.ConstantHashValue(2816), ConstantTable2.ConstantHashValue(223))
                ' This button keeps kind 1's key 2805, so kinds 1 and 2 have identical slot-55
                ' buttons; kind 3 gives the same texts key 2829.
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976880), StringTable.GetText(967593), ConstantTable2.ConstantHashValue(2805), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(2806), ConstantTable2.ConstantHashValue(223))
            ' Kinds 3 and 4 build no sheet column. Instead they add a column of labels separated
            ' by spacers.
            Case 3
                title = StringTable.GetText(991449)   ' 品目別経費区分設定
                '品目MAX、配列NUM定義
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ReDim items(maxIndex)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(1290), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                ' Each Case block has its own scope in Visual Basic, so this name can be declared
                ' again in later kinds without clashing.
                Dim sheetText As String
                sheetText = StringTable.GetText(991711)   ' 都道府県品目選択-資料
                ' Kinds 1 to 6 write this cell to slot 1 with key 0 first, while kind 0 writes
                ' slot 4 and kinds 7 to 9 write slot 1880, both with key 1 first. The last key is
                ' 136 here, 278 in kinds 1 and 2, and a key of its own in each of kinds 4, 5 and
                ' 6.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2817), sheetText, ConstantTable2.ConstantHashValue(136))

                ' With no sheet column, kind 3 goes straight from the cell to the heading text in
                ' slot 82, and the slot-12 button that follows matches kind 1's exactly.
                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatPlain(StringTable.GetText(951632))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(26), StringTable.GetText(951627), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2793))
                ' Kinds 3 and 4 format this text into slot 135, where kinds 1, 2, 5 and 6 use the
                ' text kind 0 puts in slot 110.
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(991816))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(66), StringTable.GetText(952198), StringTable.GetText(998981), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2794))
                ' This button takes a height argument, unlike the range buttons around it. The
                ' same call with the same arguments appears in kind 4.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(999126), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2818), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(137)) = panel.FormatPlain(StringTable.GetText(950512))
                ' The second text here is the one kind 0 uses for its slot-25 range button and
                ' kinds 7 to 9 use for their slot-9 button; kinds 1 and 2 pass a different text in
                ' this place.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(957184), StringTable.GetText(922322), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2819))
                ' Leading key 2046 is shared with kind 4's slot-6 button; kinds 1, 2, 5 and 6
                ' start the matching button from key 158.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(2046), StringTable.GetText(990888), StringTable.GetText(1015006), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2820))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetText(976418))
                ' Kinds 3 and 4 share the leading key 2821 and the last key 2822 for slot 8 and
                ' differ only in the second text.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(2821), StringTable.GetText(976392), StringTable.GetText(1015089), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2822))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(1014492))
                ' Kind 4 builds slot 81 with the same keys and first text, only the second text
                ' changing. The leading key 476 is also the first key of the SetItemArea call that
                ' follows the label column in both kinds.
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(476), StringTable.GetText(1012792), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2823))

                ' This text heads the label column. Kind 4 puts its own text in the same slot, 40,
                ' before its label column.
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetText(1012781))
                Dim labelHeight As Integer
                ' One height and one spacer width are shared by every label in this block, so
                ' change them here rather than label by label.
                labelHeight = ConstantTable2.ConstantHashValue(95)
                Dim spacerWidth As Integer
                spacerWidth = ConstantTable2.ConstantHashValue(2824)

                ' Labels and spacers alternate, and the last label in the block has no spacer
                ' after it.
                items(ConstantTable2.ConstantHashValue(37)) = panel.BuildLabelWithHeight(StringTable.GetText(1012739), labelHeight)
                ' BuildSpacer takes only the shared width and no text, so the spacers differ from
                ' one another only in the slot they land in.
                items(ConstantTable2.ConstantHashValue(39)) = panel.BuildSpacer(spacerWidth)

                ' The first three labels use the same texts and slots, 37, 190 and 523, in kinds 3
                ' and 4, and so do the first two spacers in slots 39 and 38. From the third spacer
                ' on the two kinds assign different slots and texts, so the column cannot be
                ' copied between them as a whole.
                items(ConstantTable2.ConstantHashValue(190)) = panel.BuildLabelWithHeight(StringTable.GetText(1012903), labelHeight)
                items(ConstantTable2.ConstantHashValue(38)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelWithHeight(StringTable.GetText(1013010), labelHeight)
                items(ConstantTable2.ConstantHashValue(215)) = panel.BuildSpacer(spacerWidth)

                ' Counting the column: this kind builds eight labels and seven spacers, fifteen
                ' items, while kind 4 builds seven labels and six spacers, thirteen items. This
                ' fourth label's text appears in both kinds, but in slot 105 here and in slot 505
                ' in kind 4.
                items(ConstantTable2.ConstantHashValue(105)) = panel.BuildLabelWithHeight(StringTable.GetText(1003337), labelHeight)
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(472)) = panel.BuildLabelWithHeight(StringTable.GetText(1002317), labelHeight)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildSpacer(spacerWidth)

                ' Kind 4 also writes slot 1009 with a label, but with another text and as its last
                ' label, with no spacer after it; here slot 1009 is followed by the spacer in slot
                ' 1146.
                items(ConstantTable2.ConstantHashValue(1009)) = panel.BuildLabelWithHeight(StringTable.GetText(1000297), labelHeight)
                items(ConstantTable2.ConstantHashValue(1146)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(525)) = panel.BuildLabelWithHeight(StringTable.GetText(1007001), labelHeight)
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildLabelWithHeight(StringTable.GetText(1007139), labelHeight)

                ' The item area changes twice in this kind: once for the button block below, and
                ' once back to the list area before the list items.
                panel.SetItemArea(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(335)) = panel.FormatPlain(StringTable.GetText(1005762))
                ' BuildFullButtonBasic takes only the leading key 7 and two texts, with no
                ' position or size keys. Kind 3 builds two of these, in slots 336 and 14, while
                ' kind 4 builds only the one in slot 336.
                items(ConstantTable2.ConstantHashValue(336)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1005899), StringTable.GetText(1006091))

                ' Slot 810 holds this heading only in kind 3. Kinds 7 and 8 use slot 810 for a
                ' tool button, so the key has no shared role.
                items(ConstantTable2.ConstantHashValue(810)) = panel.FormatPlain(StringTable.GetText(1006246))
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1006358), StringTable.GetText(1003737))
                ' Kinds 3 and 4 head their typed button with this same text in slot 108; kind 0
                ' uses slot 108 for a different heading.
                items(ConstantTable2.ConstantHashValue(108)) = panel.FormatPlain(StringTable.GetText(1003833))
                ' An empty string is passed where other typed buttons pass resolved text.
                items(ConstantTable2.ConstantHashValue(109)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1003810), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2825), ConstantTable2.ConstantHashValue(2826), "", ConstantTable2.ConstantHashValue(136))
                ' This call returns the item area to the keys kinds 1, 2, 5 and 6 set just before
                ' their list block, so the list block below is built under the same item area in
                ' kinds 1 to 6.
                panel.SetItemArea(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(328)) = panel.TextHeadingC()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択結果
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(976892), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(9)) = panel.MakeTitle(StringTable.GetText(976880), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Kinds 3 and 4 build an extra title in slot 35. Its text comes back in no footer
                ' or button in either kind; only the title in slot 339 carries on to the footer in
                ' slot 34 and the button in slot 115.
                items(ConstantTable2.ConstantHashValue(339)) = panel.MakeTitle(StringTable.GetText(1003861), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(35)) = panel.MakeTitle(StringTable.GetText(1003849), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(939643))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2827), items, panel, ConstantTable2.ConstantHashValue(116))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択ダブルクリック選択結果
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(976892), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetText(976880), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This closing footer carries the slot-339 title text, not the text kinds 1 and 2
                ' use in slot 34.
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeFooter(StringTable.GetText(1003861), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                panel.SavePage()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(975133), StringTable.GetText(975294), ConstantTable2.ConstantHashValue(2801), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976772), StringTable.GetText(966716), ConstantTable2.ConstantHashValue(2802), ConstantTable2.ConstantHashValue(223))
                ' The texts in slots 57, 55 and 59 match kind 1's buttons in those slots, but the
                ' fourth keys 2828, 2829 and 2830 are kind 3's own. Kind 4 reuses key 2830 for its
                ' slot-59 button.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976892), StringTable.GetText(967443), ConstantTable2.ConstantHashValue(2828), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976880), StringTable.GetText(967593), ConstantTable2.ConstantHashValue(2829), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976872), StringTable.GetText(967364), ConstantTable2.ConstantHashValue(2830), ConstantTable2.ConstantHashValue(223))
                ' Kinds 3 and 4 build this closing button with identical arguments; its first text
                ' is the slot-339 title text.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1003861), StringTable.GetText(1004437), ConstantTable2.ConstantHashValue(2831), ConstantTable2.ConstantHashValue(223))
            ' Same label and spacer pattern as kind 3, with one fewer label.
            Case 4
                title = StringTable.GetText(991449)   ' 品目別経費区分設定
                '品目MAX、配列NUM定義
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ReDim items(maxIndex)
                ' The page constant differs from kind 3, but the rest of the preparation is the
                ' same.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                Dim sheetText As String
                sheetText = StringTable.GetText(1004426)   ' 都道府県品目部門選択-資料
                ' Only the second and last keys and the text differ from kind 3's cell: key 2832
                ' against 2817, and key 245 against 136.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2832), sheetText, ConstantTable2.ConstantHashValue(245))

                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatPlain(StringTable.GetText(951632))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(26), StringTable.GetText(951627), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2793))
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(991816))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(66), StringTable.GetText(952198), StringTable.GetText(1004522), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2794))
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(999126), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2818), ConstantTable2.ConstantHashValue(149))
                ' Kinds 4, 5 and 6 each head the slot-6 range button with a text of their own in
                ' slot 303. Kinds 7 to 9 use slot 303 for a range button instead.
                items(ConstantTable2.ConstantHashValue(303)) = panel.FormatPlain(StringTable.GetText(1004513))
                ' The leading key 2046 matches kind 3's slot-24 button, and key 1956 is the fourth
                ' key that all slot-24 and slot-6 range buttons share; the texts and the last key,
                ' 2833, are kind 4's own.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(2046), StringTable.GetText(1025308), StringTable.GetText(947626), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2833))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetText(976418))
                ' Only the second text differs from kind 3's slot-8 button.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(2821), StringTable.GetText(976392), StringTable.GetText(1025403), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2822))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(1014492))
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(476), StringTable.GetText(1012792), StringTable.GetText(1025376), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2823))

                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetText(1025362))
                Dim labelHeight As Integer
                labelHeight = ConstantTable2.ConstantHashValue(95)
                Dim spacerWidth As Integer
                spacerWidth = ConstantTable2.ConstantHashValue(2824)

                items(ConstantTable2.ConstantHashValue(37)) = panel.BuildLabelWithHeight(StringTable.GetText(1012739), labelHeight)
                items(ConstantTable2.ConstantHashValue(39)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(190)) = panel.BuildLabelWithHeight(StringTable.GetText(1012903), labelHeight)
                items(ConstantTable2.ConstantHashValue(38)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelWithHeight(StringTable.GetText(1013010), labelHeight)
                ' The third spacer goes into slot 309, where kind 3 put its third spacer in slot
                ' 215; kind 4 then uses slot 215 for the fourth spacer. A slot added to either
                ' kind needs checking against both assignments.
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildSpacer(spacerWidth)

                ' Slot 505 is written only here in the whole file.
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetText(1003337), labelHeight)
                items(ConstantTable2.ConstantHashValue(215)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(105)) = panel.BuildLabelWithHeight(StringTable.GetText(1025448), labelHeight)
                items(ConstantTable2.ConstantHashValue(28)) = panel.BuildSpacer(spacerWidth)

                items(ConstantTable2.ConstantHashValue(472)) = panel.BuildLabelWithHeight(StringTable.GetText(1025533), labelHeight)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildSpacer(spacerWidth)

                ' The last label goes into slot 1009 with no spacer after it, and the column ends
                ' one label sooner than in kind 3.
                items(ConstantTable2.ConstantHashValue(1009)) = panel.BuildLabelWithHeight(StringTable.GetText(1025570), labelHeight)

                panel.SetItemArea(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(335)) = panel.FormatPlain(StringTable.GetText(1005762))
                items(ConstantTable2.ConstantHashValue(336)) = panel.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1005899), StringTable.GetText(1006091))

                ' Kind 4 builds only the first of kind 3's two full buttons, so slots 810 and 14
                ' stay Nothing here, and it goes straight on to the typed button heading.
                items(ConstantTable2.ConstantHashValue(108)) = panel.FormatPlain(StringTable.GetText(1003833))
                ' Identical to kind 3's typed button, including the empty sixth argument and key
                ' 136 last.
                items(ConstantTable2.ConstantHashValue(109)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1003810), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2825), ConstantTable2.ConstantHashValue(2826), "", ConstantTable2.ConstantHashValue(136))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(328)) = panel.TextHeadingC()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択結果
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Kinds 4, 5 and 6 put this text in the slot-120 title, where kinds 1 to 3 use
                ' another. The triple shifts with it: the matching footer stays in slot 102, but
                ' the matching button moves from slot 57 to slot 54.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(339)) = panel.MakeTitle(StringTable.GetText(1003861), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(35)) = panel.MakeTitle(StringTable.GetText(1003849), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(939643))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2834), items, panel, ConstantTable2.ConstantHashValue(116))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '都道府県選択ダブルクリック選択結果
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeFooter(StringTable.GetText(1003861), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                panel.SavePage()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(975133), StringTable.GetText(1025757), ConstantTable2.ConstantHashValue(2801), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976772), StringTable.GetText(966716), ConstantTable2.ConstantHashValue(2802), ConstantTable2.ConstantHashValue(223))
                ' Kinds 4, 5 and 6 each build slot 54 with the same two texts and a fourth key of
                ' their own: 2835 here, 2839 in kind 5 and 2843 in kind 6. Kind 0 carries the same
                ' texts in slot 57 with key 2789.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939579), StringTable.GetText(951387), ConstantTable2.ConstantHashValue(2835), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976872), StringTable.GetText(967364), ConstantTable2.ConstantHashValue(2830), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1003861), StringTable.GetText(1004437), ConstantTable2.ConstantHashValue(2831), ConstantTable2.ConstantHashValue(223))
            ' Kind 5 puts its sheet column in slot 166 rather than slot 164.
            Case 5
                title = StringTable.GetText(921855)
                '事業所別都道府県別所属選択
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ReDim items(maxIndex)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                Dim sheetText As String
                sheetText = StringTable.GetText(1025972)   ' 事業所選択-資料
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2836), sheetText, ConstantTable2.ConstantHashValue(160))

                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildSheetColumn(StringTable.GetText(1026000), ConstantTable2.ConstantHashValue(1328), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))  ' 都道府県選択
                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatPlain(StringTable.GetText(951632))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(26), StringTable.GetText(951627), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2793))
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(922307))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(66), StringTable.GetText(952198), StringTable.GetText(1024003), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2794))
                items(ConstantTable2.ConstantHashValue(303)) = panel.FormatPlain(StringTable.GetText(1024102))
                ' Leading key 158 matches kind 1's slot-24 button and kind 6's slot-6 button; kind
                ' 4 uses key 2046 in the same place.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(158), StringTable.GetText(1024137), StringTable.GetText(1024319), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2837))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetText(976418))
                ' This slot-8 button has exactly kind 1's arguments.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(31), StringTable.GetText(976392), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2798))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(976512))
                ' The keys match kind 1's slot-81 button; only the second text differs, and it is
                ' the text kind 6 uses in that place.
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(976686), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2799))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(328)) = panel.TextHeadingC()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '対象事業所選択結果
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Kinds 5 and 6 build four titles only. With no title in slot 9 there is also no
                ' footer in slot 112 and no button in slot 55, so those slots stay Nothing in both
                ' kinds.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(339)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(939643))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2838), items, panel, ConstantTable2.ConstantHashValue(116))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '対象事業所選択ダブルクリック選択結果
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(976872), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                panel.SavePage()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(975133), StringTable.GetText(975294), ConstantTable2.ConstantHashValue(2801), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976772), StringTable.GetText(966716), ConstantTable2.ConstantHashValue(2802), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976872), StringTable.GetText(967364), ConstantTable2.ConstantHashValue(2803), ConstantTable2.ConstantHashValue(223))
                ' Key 2839 is kind 5's own; everything else in this call matches the slot-54
                ' buttons of kinds 4 and 6.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939579), StringTable.GetText(951387), ConstantTable2.ConstantHashValue(2839), ConstantTable2.ConstantHashValue(223))

                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(2806), ConstantTable2.ConstantHashValue(223))
            ' Kind 6 shares its page key and its title and footer texts with kind 5, except that
            ' slots 66 and 107 take kind 2's text. Five of its six buttons match kind 2's exactly.
            Case 6
                title = StringTable.GetText(921855)
                '事業所別都道府県別所属選択
                maxIndex = ConstantTable2.ConstantHashValue(218)

                ReDim items(maxIndex)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)  'シート初期化

                ' The text is looked up inline, as in kind 2, and key 1958 is passed last; no
                ' other kind passes that key here.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2840), StringTable.GetText(1029696), ConstantTable2.ConstantHashValue(1958))

                ' Kind 6 uses slot 164 for its column, as kinds 1 and 2 do.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildSheetColumn(StringTable.GetText(1029812), ConstantTable2.ConstantHashValue(2319), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))  '　部門選択
                items(ConstantTable2.ConstantHashValue(82)) = panel.FormatPlain(StringTable.GetText(951632))
                ' The last key 2808 matches kind 2's slot-12 button, not kind 5's.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(26), StringTable.GetText(951627), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(2153), ConstantTable2.ConstantHashValue(2808))
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatPlain(StringTable.GetText(922307))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(66), StringTable.GetText(952198), StringTable.GetText(1028105), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2794))
                items(ConstantTable2.ConstantHashValue(303)) = panel.FormatPlain(StringTable.GetText(1034559))
                ' Leading key 158 and fourth key 1956 follow kind 5's pattern for slot 6, with
                ' kind 6's own texts and last key 2841.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(158), StringTable.GetText(1034531), StringTable.GetText(1034721), ConstantTable2.ConstantHashValue(1956), ConstantTable2.ConstantHashValue(2841))

                ' The same text as kind 2 in slot 36, where kinds 1 and 5 use another.
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetText(992561))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(2045), StringTable.GetText(992664), StringTable.GetText(951768), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2811))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(976512))
                ' This button takes kind 5's second text and kind 2's last key, 2812.
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(976686), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(2797), ConstantTable2.ConstantHashValue(2812))

                panel.SetItemArea(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(138)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetText(939489), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRowAdd()
                panel.EndRowAdd()

                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(2), items, panel)
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(218)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(328)) = panel.TextHeadingC()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '対象事業所選択結果
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The slot-66 title takes kind 2's text, which comes back in the slot-107 footer
                ' and the slot-59 button below.
                items(ConstantTable2.ConstantHashValue(66)) = panel.MakeTitle(StringTable.GetText(992724), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(339)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(329)) = panel.FormatPlain(StringTable.GetText(939643))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2842), items, panel, ConstantTable2.ConstantHashValue(116))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(116))

                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(206))
                '対象事業所選択ダブルクリック選択結果
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(976772), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(102)) = panel.MakeFooter(StringTable.GetText(939579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(107)) = panel.MakeFooter(StringTable.GetText(992724), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(34)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetText(958851))
                panel.SavePage()

                panel.SetMargins(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                'ボタン
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(975133), StringTable.GetText(993098), ConstantTable2.ConstantHashValue(2814), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2527), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(976772), StringTable.GetText(966716), ConstantTable2.ConstantHashValue(2802), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(992724), StringTable.GetText(991288), ConstantTable2.ConstantHashValue(2815), ConstantTable2.ConstantHashValue(223))
                ' Key 2843 is kind 6's own; slot 54 otherwise matches kinds 4 and 5.
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939579), StringTable.GetText(951387), ConstantTable2.ConstantHashValue(2843), ConstantTable2.ConstantHashValue(223))

                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(2806), ConstantTable2.ConstantHashValue(223))
            ' Kind 7 is built by a state loop rather than straight-line code. Kind 9 builds the
            ' same sorts of blocks in plain sequence.
            Case 7
                ' title is assigned before the loop, so it holds the new text even though maxIndex
                ' and items are assigned only inside one of the states.
                title = StringTable.GetText(921855)
                ' These locals start at 0 or Nothing and are filled in by later states. A state
                ' that reads one gets whatever value it holds when that state runs, so the order
                ' of the states decides the widths, offset and header text used.
                Dim headerText As String = Nothing
                ' toolWidth is written only in the state that builds the header cell and read only
                ' by the two BuildToolButton calls, which take it as their second argument.
                Dim toolWidth As Integer = 0
                Dim listHeight As Integer = 0
                ' firstWidth is read by the first set of titles and by every footer; secondWidth
                ' only by the titles built between BackupPage and RestoreBackup. Each is written
                ' twice, in the heading state and in the state that builds the footers for slots
                ' 24, 41, 65 and 203.
                Dim firstWidth As Integer = 0
                Dim secondWidth As Integer = 0
                ' topOffset is written only in the heading state and is passed fifth to every
                ' title and footer in this kind, so each of those calls gets 0 there until that
                ' state has run.
                Dim topOffset As Integer = 0
                ' The start state comes from SelectConstant, a different table from the one that
                ' supplies the loop key. Case Else falls back to this same start value.
                Dim state As Integer = ConstantTable.SelectConstant(160)
                ' The loop has no exit condition. It ends only through the Return in the final
                ' state, which also leaves the whole Sub.
                Do
                    ' Each pass XORs the stored value with a fixed key before dispatch, so a
                    ' literal assigned to state is not the next case label: the next case is that
                    ' literal XOR the key. For example, with a key of 5, assigning 3 would
                    ' dispatch to 6.
                    state = state Xor ConstantTable2.ConstantHashValue(678)
                    ' Every case label lies between -171 and -151, and every literal assigned to
                    ' state lies between -48 and -17, so no literal equals a label directly; each
                    ' takes effect only through the XOR at the top of the next pass.
                    Select Case state
                        Case -171
                            ' This button and the EndRowAdd after it close the row opened by
                            ' BeginRowAdd in the state that builds the list block. That state must
                            ' run before this one.
                            items(ConstantTable2.ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), "", StringTable.GetText(976268), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
                            panel.EndRowAdd()
                            ' LayoutDefault has to come after the row is closed. Otherwise the
                            ' list block it receives is incomplete.
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                            ' FormatDefault goes into slot 708, the same key as maxIndex in kinds
                            ' 7 to 9, so it fills the last slot here just as slot 218 does in
                            ' kinds 0 to 6. BuildLabelA moves to slot 191 in these kinds.
                            items(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelA()
                            items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                            items(ConstantTable2.ConstantHashValue(708)) = panel.FormatDefault()
                            ' This literal is XORed with the key before the next dispatch, so
                            ' changing either the literal or the key reroutes the loop. A value
                            ' that lands on no case label sends control through Case Else back to
                            ' the start state.
                            state = -24
                        Case -170
                            ' These titles read topOffset and firstWidth, which stay 0 until the
                            ' state that sets them has run.
                            items(ConstantTable2.ConstantHashValue(3)) = panel.MakeTitle(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            ' Slots 3 and 48 take the same two texts as kind 0's first two titles.
                            ' Kind 0 passes key 0 for the offset and width, while here the shared
                            ' variables fill those places.
                            items(ConstantTable2.ConstantHashValue(48)) = panel.MakeTitle(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(64)) = panel.MakeTitle(StringTable.GetText(1033314), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            ' This title passes key 12 second, where most titles pass key 15.
                            ' Three other titles in this kind and two in kind 8 do the same; kind
                            ' 9 passes key 15 for every title, and every footer in the file passes
                            ' key 15.
                            items(ConstantTable2.ConstantHashValue(26)) = panel.MakeTitle(StringTable.GetText(1033344), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(18)) = panel.MakeTitle(StringTable.GetText(1033441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(1033524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            state = -18
                        Case -169
                            ' The range buttons in slots 82 and 12 share leading key 19, fourth
                            ' key 993 and their second text, and differ in the first text and the
                            ' last key. Kinds 8 and 9 also pair leading key 19 with fourth key
                            ' 993.
                            items(ConstantTable2.ConstantHashValue(82)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(1033507), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(993), ConstantTable2.ConstantHashValue(2848))
                            items(ConstantTable2.ConstantHashValue(303)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1033561), StringTable.GetText(1033539), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2849))
                            ' listText is declared inside this Case arm, so it is resolved afresh
                            ' each time the arm runs and cannot be seen from any other state.
                            Dim listText As String = panel.ResolveText(StringTable.GetText(1033629), "")
                            ' Slot 16 holds a FormatRaw text here, where kinds 0 to 6 store the
                            ' BuildRowAdd item.
                            items(ConstantTable2.ConstantHashValue(16)) = panel.FormatRaw(StringTable.GetText(1032750))
                            ' Slot 27 holds this tool button in kinds 7 to 9, where kinds 0 to 6
                            ' put BuildLabelB.
                            items(ConstantTable2.ConstantHashValue(27)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(1))
                            ' listHeight is read here. It stays 0 unless the state that assigns it
                            ' has already run.
                            items(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1033039), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2850), ConstantTable2.ConstantHashValue(2851), listText, listHeight, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -20
                        Case -168
                            ' BuildRangeButtonText extends the range button with a text and three
                            ' trailing keys; here that text is empty and the three keys are all
                            ' key 0. Kind 9 makes the same call with a different second text.
                            items(ConstantTable2.ConstantHashValue(118)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(19), StringTable.GetText(976686), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2270), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' Kinds 7 to 9 set the list item area with keys 85 and 1309, a pair no
                            ' other kind uses.
                            panel.SetItemArea(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
                            items(ConstantTable2.ConstantHashValue(245)) = panel.FormatPlain(StringTable.GetText(939343))
                            items(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelTextBasic(StringTable.GetText(1038371), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                            ' The fourth argument is resolved inline, not through a local, so it
                            ' is looked up each time this state runs. Kinds 8 and 9 make this same
                            ' call with the same arguments.
                            items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelTextSimple(StringTable.GetText(1037643), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), panel.ResolveText(StringTable.GetText(1037872), ""))
                            ' The row opened here is closed only in the state that calls
                            ' EndRowAdd, so any state that runs in between does its work while the
                            ' row is still open.
                            panel.BeginRowAdd()
                            state = -32
                        Case -167
                            ' The plain BuildButtonSimple calls in kinds 7 to 9 pass key 175
                            ' fourth, an empty sixth text and keys 160, 0 and 0 at the end. The
                            ' row button in slot 271 is the exception, with an empty first text
                            ' and keys of its own.
                            items(ConstantTable2.ConstantHashValue(109)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1038003), StringTable.GetText(1037953), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2852), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(659), StringTable.GetText(1038073), StringTable.GetText(1033539), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2853))
                            ' Spaced buttons that start with key 0 all pass the same second text
                            ' and key 0 three times at the end, so they differ only in their first
                            ' text and their fourth key.
                            items(ConstantTable2.ConstantHashValue(114)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1038062), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2854), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(1038111), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(993), ConstantTable2.ConstantHashValue(2855))
                            items(ConstantTable2.ConstantHashValue(634)) = panel.FormatRaw(StringTable.GetText(1036946))
                            ' Kinds 8 and 9 also follow a FormatRaw text in slot 634 with this
                            ' same tool button in slot 6.
                            items(ConstantTable2.ConstantHashValue(6)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                            state = -19
                        Case -166
                            items(ConstantTable2.ConstantHashValue(1009)) = panel.FormatPlain(StringTable.GetText(939643))
                            items(ConstantTable2.ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            ' The first key, 2856, belongs to kind 7 alone; the last key is the
                            ' same in kinds 7, 8 and 9.
                            PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2856), items, panel, ConstantTable2.ConstantHashValue(218))
                            ' Kinds 7 to 9 set the item area to keys 149 and 309 after
                            ' LayoutPanel, where kinds 0 to 6 pass key 218 first and a second key
                            ' equal to LayoutPanel's last argument.
                            panel.SetItemArea(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(166)) = panel.TextHeadingE()
                            ' SavePage follows TextHeadingE here, as it does in kinds 8 and 9.
                            panel.SavePage()
                            state = -44
                        Case -165
                            ' BackupPage followed by RestorePage starts the second set of titles.
                            ' The RestoreBackup in a later state ends it, so both states must run,
                            ' and in that order.
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.RestorePage()
                            ' The row height is raised for the second-width titles and set back to
                            ' 0 after RestoreBackup.
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(708))
                            items(ConstantTable2.ConstantHashValue(4)) = panel.MakeTitle(StringTable.GetText(1036993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(10)) = panel.MakeTitle(StringTable.GetText(1037058), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(8)) = panel.MakeTitle(StringTable.GetText(1037062), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            state = -22
                        Case -164
                            ' Kind 8 has a state that repeats every call in this one with
                            ' identical arguments, so a change here usually belongs there as well.
                            items(ConstantTable2.ConstantHashValue(111)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1037130), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2182), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' typeText lives only in this arm; it is resolved each time the state
                            ' runs and passed sixth to the typed button, which takes key 160 as
                            ' its height.
                            Dim typeText As String = panel.ResolveText(StringTable.GetText(1059899), "")
                            items(ConstantTable2.ConstantHashValue(258)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1059877), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2183), ConstantTable2.ConstantHashValue(2184), typeText, ConstantTable2.ConstantHashValue(160))
                            items(ConstantTable2.ConstantHashValue(170)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1060144), StringTable.GetText(1060188), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2185), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(103)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1060410), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2186), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(116)) = panel.FormatPlain(StringTable.GetText(922480))
                            state = -46
                        Case -163
                            ' Slot 678 holds BuildLabelB in kinds 7 to 9. Kind 7 builds it here
                            ' beside the heading, while kind 8 builds it in the state that runs
                            ' LayoutDefault.
                            items(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelB()
                            ' The widths and the top offset are set here, alongside the second
                            ' heading. The title and footer states depend on these values.
                            firstWidth = ConstantTable2.ConstantHashValue(146)
                            secondWidth = ConstantTable2.ConstantHashValue(95)
                            topOffset = ConstantTable2.ConstantHashValue(206)
                            ' TextHeadingC goes into slot 309 in kinds 7 to 9, where kinds 1 to 6
                            ' use slot 328 and kind 0 uses slot 118.
                            items(ConstantTable2.ConstantHashValue(309)) = panel.TextHeadingC()
                            ' SavePage comes right after the heading; kinds 8 and 9 also save the
                            ' page straight after TextHeadingC.
                            panel.SavePage()
                            ' The next state comes from ComputeSelectorCode rather than a literal,
                            ' so the path out of this state depends on what that call returns.
                            state = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
                        Case -162
                            ' Kinds 7 to 9 set only a one-key left margin before each button
                            ' group, never the two-key SetMargins of kinds 0 to 6. This group uses
                            ' key 206 and the other group key 146.
                            panel.SetLeftMargin(ConstantTable2.ConstantHashValue(206))
                            items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1060541), StringTable.GetText(1052340), ConstantTable2.ConstantHashValue(2272), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1052299), StringTable.GetText(1052539), ConstantTable2.ConstantHashValue(2450), ConstantTable2.ConstantHashValue(223))
                            ' Slot 218 holds FormatDefault in kinds 0 to 6 but a button here. The
                            ' texts of slots 218, 85 and 54 match the second-width titles in slots
                            ' 4, 10 and 8 and the footers in slots 221, 249 and 203, so each of
                            ' those texts lives in three places.
                            items(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1036993), StringTable.GetText(1052508), ConstantTable2.ConstantHashValue(2223), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1037058), StringTable.GetText(1050736), ConstantTable2.ConstantHashValue(2224), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1037062), StringTable.GetText(1051332), ConstantTable2.ConstantHashValue(2858), ConstantTable2.ConstantHashValue(223))
                            state = -36
                        Case -161
                            ' These titles go into slots 19, 121 and 25, with key 12 second for
                            ' the first and last. Slot 121 holds a plain text in kinds 0 to 6 but
                            ' a title here.
                            items(ConstantTable2.ConstantHashValue(19)) = panel.MakeTitle(StringTable.GetText(1048731), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(121)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(25)) = panel.MakeTitle(StringTable.GetText(1054930), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            ' RestoreBackup takes the same True-or-False expression as BackupPage,
                            ' so each pair in this kind is called with matching flags.
                            panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            state = -17
                        Case -160
                            ' Kind 8 repeats this state almost exactly; the one difference is the
                            ' second text of the slot-147 range button, which kind 8 sets to the
                            ' same text as the slot-119 button.
                            Dim detailText As String = panel.ResolveText(StringTable.GetText(1055170), "")
                            items(ConstantTable2.ConstantHashValue(21)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1059877), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2175), ConstantTable2.ConstantHashValue(2176), detailText, ConstantTable2.ConstantHashValue(160))
                            items(ConstantTable2.ConstantHashValue(110)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1055238), StringTable.GetText(1055298), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2177), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(213)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1055423), StringTable.GetText(1060188), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2178), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' The two range buttons share leading key 113 and fourth key 2179,
                            ' differing in their texts and in the last keys 2180 and 2181. Kind 9
                            ' builds slot 147 from the same two keys with its own texts and last
                            ' key.
                            items(ConstantTable2.ConstantHashValue(147)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(113), StringTable.GetText(1055370), StringTable.GetText(1055468), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2180))
                            items(ConstantTable2.ConstantHashValue(119)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(113), StringTable.GetText(1055463), StringTable.GetText(1055531), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2181))
                            state = -23
                        Case -159
                            ' Both widths are set to the same value before the footers. The
                            ' footers therefore share one width, even where the titles used two.
                            firstWidth = ConstantTable2.ConstantHashValue(146)
                            secondWidth = ConstantTable2.ConstantHashValue(146)
                            items(ConstantTable2.ConstantHashValue(24)) = panel.MakeFooter(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            ' The first three footers reuse the texts of the titles in slots 3, 48
                            ' and 121.
                            items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(65)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            ' The footer in slot 203 carries the text of the title in slot 8 and
                            ' of the button in slot 54.
                            items(ConstantTable2.ConstantHashValue(203)) = panel.MakeFooter(StringTable.GetText(1037062), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            state = -48
                        Case -158
                            ' This button group sets key 146 as the left margin; kinds 8 and 9 set
                            ' the same key before their matching group.
                            panel.SetLeftMargin(ConstantTable2.ConstantHashValue(146))
                            items(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074643), StringTable.GetText(1074705), ConstantTable2.ConstantHashValue(2857), ConstantTable2.ConstantHashValue(223))
                            ' This button has the same arguments as kind 0's slot-115 button and
                            ' as the slot-59 buttons of kinds 8 and 9. The next one keeps kind 0's
                            ' first text and key 225 with another second text, and kinds 8 and 9
                            ' repeat it exactly in slot 117.
                            items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922329), StringTable.GetText(953104), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922327), StringTable.GetText(1074778), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2214), ConstantTable2.ConstantHashValue(223))
                            ' The first text of this button is the text of the title in slot 64.
                            items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1033314), StringTable.GetText(1074816), ConstantTable2.ConstantHashValue(2215), ConstantTable2.ConstantHashValue(223))
                            state = -42
                        Case -157
                            ' Kind 8 builds slots 60 and 11 with these same arguments. Kind 9
                            ' keeps key 2216 for its slot-60 button but with different texts.
                            items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074913), StringTable.GetText(1074895), ConstantTable2.ConstantHashValue(2216), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074882), StringTable.GetText(1074996), ConstantTable2.ConstantHashValue(2217), ConstantTable2.ConstantHashValue(223))
                            ' This button takes the text of the title in slot 26; kind 8 builds
                            ' the same button with identical arguments.
                            items(ConstantTable2.ConstantHashValue(50)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1033344), StringTable.GetText(1090571), ConstantTable2.ConstantHashValue(2219), ConstantTable2.ConstantHashValue(223))
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.RestorePage()
                            ' The row height here uses key 1290, not key 708 used for the
                            ' second-width titles; kinds 8 and 9 raise it with key 1290 before the
                            ' matching button group too.
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(1290))
                            state = -21
                        Case -156
                            ' The array is re-created with kind 7's own bound. Any item assigned
                            ' before this state runs is lost, so no state that writes items may
                            ' run ahead of it.
                            maxIndex = ConstantTable2.ConstantHashValue(708)
                            ReDim items(maxIndex)
                            ' Kinds 7 and 8 share the page key 364; the other two arguments match
                            ' every kind.
                            panel.SetPageVisibility(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            Dim headerPart1 As String = StringTable.GetText(1090743)
                            Dim headerPart2 As String = StringTable.GetText(1090814)
                            ' The header text is the two parts joined first and then resolved as
                            ' one string, not resolved separately.
                            headerText = panel.ResolveText(headerPart1 & headerPart2, "")
                            state = -45
                        Case -155
                            ' These footers use the texts of the titles in slots 19, 4 and 10, in
                            ' that order, and go to slots 204, 221 and 249.
                            items(ConstantTable2.ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetText(1048731), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(221)) = panel.MakeFooter(StringTable.GetText(1036993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(249)) = panel.MakeFooter(StringTable.GetText(1037058), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            ' The row height is set back to key 0 here after these footers, and
                            ' again after each RestoreBackup in this kind.
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            ' Kinds 7 to 9 format this text into slot 1000 and save the page
                            ' straight after it, before their buttons; kinds 0 to 6 put their
                            ' closing text in slot 121.
                            items(ConstantTable2.ConstantHashValue(1000)) = panel.FormatPlain(StringTable.GetText(1090833))
                            panel.SavePage()
                            state = -41
                        Case -154
                            ' headerText is Nothing until the state that builds it has run.
                            items(ConstantTable2.ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2170), headerText, ConstantTable2.ConstantHashValue(339))
                            ' These two texts are the ones kind 0 formats into slots 147 and 23;
                            ' here they go to slots 523 and 238, and kinds 8 and 9 repeat that
                            ' placement.
                            items(ConstantTable2.ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetText(922251))
                            items(ConstantTable2.ConstantHashValue(238)) = panel.FormatPlain(StringTable.GetText(922226))
                            items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(922329), StringTable.GetText(922322), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            items(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(922327), StringTable.GetText(922318), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2173))
                            ' toolWidth is set here and read by the state that builds the tool
                            ' buttons. Until then it is 0.
                            toolWidth = ConstantTable2.ConstantHashValue(1232)
                            state = -35
                        Case -153
                            ' groupText is resolved from a different entry than kind 8's matching
                            ' text, but the FormatRaw text and the typed button's label text are
                            ' the same in both kinds.
                            Dim groupText As String = panel.ResolveText(StringTable.GetText(1091086), "")
                            items(ConstantTable2.ConstantHashValue(135)) = panel.FormatRaw(StringTable.GetText(1091251))
                            ' This tool button goes into slot 1326; kind 8 puts the same call in
                            ' slot 249 and uses slot 1326 for BuildToolButtonSized.
                            items(ConstantTable2.ConstantHashValue(1326)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(1))
                            items(ConstantTable2.ConstantHashValue(137)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1088152), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2844), ConstantTable2.ConstantHashValue(2845), groupText, listHeight, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' Slot 138 holds a button here, where kinds 1 to 6 put the list
                            ' heading text.
                            items(ConstantTable2.ConstantHashValue(138)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1088433), StringTable.GetText(1086508), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2846), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(329)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1086811), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2847), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = -30
                        Case -152
                            ' Kind 8 formats these same two texts into slots 107 and 113; kind 9
                            ' uses the same slots with different texts.
                            items(ConstantTable2.ConstantHashValue(107)) = panel.FormatPlain(StringTable.GetText(1087140))
                            items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(1087235))
                            items(ConstantTable2.ConstantHashValue(173)) = panel.BuildToolButton(ConstantTable2.ConstantHashValue(1), toolWidth, ConstantTable2.ConstantHashValue(1936))
                            items(ConstantTable2.ConstantHashValue(810)) = panel.BuildToolButton(ConstantTable2.ConstantHashValue(1), toolWidth, ConstantTable2.ConstantHashValue(1936))
                            items(ConstantTable2.ConstantHashValue(23)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1087321), StringTable.GetText(1087421), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(1613), ConstantTable2.ConstantHashValue(149))
                            ' This is the only place listHeight becomes nonzero in this kind.
                            ' Typed buttons built in other states use whatever value it holds when
                            ' they run.
                            listHeight = ConstantTable2.ConstantHashValue(294)
                            state = -43
                        Case -151
                            items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1048731), StringTable.GetText(1111621), ConstantTable2.ConstantHashValue(2859), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                            ' RestoreBackup closes the alternate page begun by BackupPage in an
                            ' earlier button state. The Return then leaves the Sub, so this is the
                            ' only way out of the loop.
                            panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            Return
                        Case Else
                            ' An unmatched value restarts from the start state instead of leaving
                            ' the loop.
                            state = ConstantTable.SelectConstant(160)
                    End Select
                Loop
            ' Same state-loop scheme as kind 7, with its own key and start value. It adds
            ' rangeText and a few extra titles, footers and buttons.
            Case 8
                title = StringTable.GetText(921855)
                Dim headerText As String = Nothing
                Dim toolWidth As Integer = 0
                Dim listHeight As Integer = 0
                Dim rangeText As String = Nothing
                Dim firstWidth As Integer = 0
                Dim secondWidth As Integer = 0
                Dim topOffset As Integer = 0
                ' Here the start value and the Case Else fallback come from the same constant.
                Dim state As Integer = ConstantTable2.ConstantHashValue(338)
                Do
                    ' The same XOR dispatch as kind 7, with a different key, so the literals below
                    ' follow the same rule.
                    state = state Xor ConstantTable2.ConstantHashValue(53)
                    Select Case state
                        Case 182
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(1290))
                            panel.SetLeftMargin(ConstantTable2.ConstantHashValue(146))
                            items(ConstantTable2.ConstantHashValue(50)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1033344), StringTable.GetText(1090571), ConstantTable2.ConstantHashValue(2219), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1060541), StringTable.GetText(1052340), ConstantTable2.ConstantHashValue(2272), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1052299), StringTable.GetText(1052539), ConstantTable2.ConstantHashValue(2450), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1105816), StringTable.GetText(1105880), ConstantTable2.ConstantHashValue(2868), ConstantTable2.ConstantHashValue(223))
                            state = 100
                        Case 183
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                            items(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelA()
                            items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                            items(ConstantTable2.ConstantHashValue(708)) = panel.FormatDefault()
                            items(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelB()
                            firstWidth = ConstantTable2.ConstantHashValue(146)
                            ' firstWidth is set here, but topOffset and secondWidth are set in a
                            ' different state. All three must be in place before the titles and
                            ' footers are built.
                            state = 19
                        Case 184
                            Dim groupText As String = panel.ResolveText(StringTable.GetText(1103883), "")
                            items(ConstantTable2.ConstantHashValue(135)) = panel.FormatRaw(StringTable.GetText(1091251))
                            items(ConstantTable2.ConstantHashValue(249)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(1))
                            items(ConstantTable2.ConstantHashValue(137)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1088152), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2188), ConstantTable2.ConstantHashValue(2860), groupText, listHeight, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(138)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1088433), StringTable.GetText(1086508), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2861), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(303)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1033561), StringTable.GetText(1033539), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2849))
                            state = 104
                        Case 185
                            items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(65)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(221)) = panel.MakeFooter(StringTable.GetText(1036993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(198)) = panel.MakeFooter(StringTable.GetText(1037058), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(199)) = panel.MakeFooter(StringTable.GetText(1104022), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            state = 105
                        Case 186
                            panel.SetItemArea(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
                            items(ConstantTable2.ConstantHashValue(166)) = panel.TextHeadingE()
                            panel.SavePage()
                            firstWidth = ConstantTable2.ConstantHashValue(146)
                            secondWidth = ConstantTable2.ConstantHashValue(146)
                            items(ConstantTable2.ConstantHashValue(24)) = panel.MakeFooter(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            state = 23
                        Case 187
                            ' This ends the alternate page. The state that calls BackupPage and
                            ' RestorePage must run before it.
                            panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(1009)) = panel.FormatPlain(StringTable.GetText(939643))
                            items(ConstantTable2.ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2867), items, panel, ConstantTable2.ConstantHashValue(218))
                            state = 20
                        Case 188
                            items(ConstantTable2.ConstantHashValue(111)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1037130), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2182), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            Dim typeText As String = panel.ResolveText(StringTable.GetText(1059899), "")
                            items(ConstantTable2.ConstantHashValue(258)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1059877), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2183), ConstantTable2.ConstantHashValue(2184), typeText, ConstantTable2.ConstantHashValue(160))
                            items(ConstantTable2.ConstantHashValue(170)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1060144), StringTable.GetText(1060188), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2185), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(103)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1060410), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2186), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(116)) = panel.FormatPlain(StringTable.GetText(922480))
                            state = 22
                        Case 189
                            secondWidth = ConstantTable2.ConstantHashValue(146)
                            topOffset = ConstantTable2.ConstantHashValue(206)
                            items(ConstantTable2.ConstantHashValue(309)) = panel.TextHeadingC()
                            panel.SavePage()
                            items(ConstantTable2.ConstantHashValue(3)) = panel.MakeTitle(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(48)) = panel.MakeTitle(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            state = 109
                        Case 190
                            ' rangeText is read here but assigned only in the state that builds
                            ' the sized tool button. It is Nothing if that state has not run yet.
                            items(ConstantTable2.ConstantHashValue(339)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1104347), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2204), ConstantTable2.ConstantHashValue(2205), rangeText, listHeight, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(34)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1103432), StringTable.GetText(1103509), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2866), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(37)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1103708), StringTable.GetText(1101866), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2207))
                            items(ConstantTable2.ConstantHashValue(36)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1101847), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2208), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(40)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(1102012), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(993), ConstantTable2.ConstantHashValue(2209))
                            panel.SetItemArea(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
                            state = 111
                        Case 191
                            items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(966713), StringTable.GetText(953002), ConstantTable2.ConstantHashValue(2214), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1033314), StringTable.GetText(1074816), ConstantTable2.ConstantHashValue(2215), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074913), StringTable.GetText(1074895), ConstantTable2.ConstantHashValue(2216), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074882), StringTable.GetText(1074996), ConstantTable2.ConstantHashValue(2217), ConstantTable2.ConstantHashValue(223))
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.RestorePage()
                            state = 24
                        Case 192
                            maxIndex = ConstantTable2.ConstantHashValue(708)
                            ' As in kind 7, re-creating the array discards anything assigned
                            ' before this state, so it must run before any state that writes
                            ' items.
                            ReDim items(maxIndex)
                            panel.SetPageVisibility(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            Dim headerPart1 As String = StringTable.GetText(1090743)
                            Dim headerPart2 As String = StringTable.GetText(1090814)
                            headerText = panel.ResolveText(headerPart1 & headerPart2, "")
                            state = 103
                        Case 193
                            items(ConstantTable2.ConstantHashValue(245)) = panel.FormatPlain(StringTable.GetText(939343))
                            items(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelTextBasic(StringTable.GetText(1038371), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                            items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelTextSimple(StringTable.GetText(1037643), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), panel.ResolveText(StringTable.GetText(1037872), ""))
                            panel.BeginRowAdd()
                            items(ConstantTable2.ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), "", StringTable.GetText(976268), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
                            panel.EndRowAdd()
                            state = 25
                        Case 194
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(708))
                            items(ConstantTable2.ConstantHashValue(121)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(4)) = panel.MakeTitle(StringTable.GetText(1036993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(19)) = panel.MakeTitle(StringTable.GetText(1037058), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(20)) = panel.MakeTitle(StringTable.GetText(1104022), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            items(ConstantTable2.ConstantHashValue(25)) = panel.MakeTitle(StringTable.GetText(1125679), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                            state = 21
                        Case 195
                            items(ConstantTable2.ConstantHashValue(64)) = panel.MakeTitle(StringTable.GetText(1033314), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(26)) = panel.MakeTitle(StringTable.GetText(1033344), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(18)) = panel.MakeTitle(StringTable.GetText(1033441), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(1033524), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                            panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.RestorePage()
                            state = 108
                        Case 196
                            items(ConstantTable2.ConstantHashValue(107)) = panel.FormatPlain(StringTable.GetText(1087140))
                            items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(1087235))
                            items(ConstantTable2.ConstantHashValue(173)) = panel.BuildToolButton(ConstantTable2.ConstantHashValue(1), toolWidth, ConstantTable2.ConstantHashValue(1936))
                            items(ConstantTable2.ConstantHashValue(810)) = panel.BuildToolButton(ConstantTable2.ConstantHashValue(1), toolWidth, ConstantTable2.ConstantHashValue(1936))
                            items(ConstantTable2.ConstantHashValue(23)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1087321), StringTable.GetText(1087421), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(2174), ConstantTable2.ConstantHashValue(149))
                            listHeight = ConstantTable2.ConstantHashValue(294)
                            state = 102
                        Case 197
                            items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1038073), StringTable.GetText(1033539), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2196))
                            items(ConstantTable2.ConstantHashValue(114)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1125791), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2865), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(634)) = panel.FormatRaw(StringTable.GetText(1126075))
                            ' The width is toolWidth minus a constant. toolWidth has to be set
                            ' before this state runs; while it is 0, the argument is just that
                            ' constant negated.
                            items(ConstantTable2.ConstantHashValue(1326)) = panel.BuildToolButtonSized(ConstantTable2.ConstantHashValue(1), toolWidth - ConstantTable2.ConstantHashValue(118), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(6)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                            rangeText = panel.ResolveText(StringTable.GetText(1126016), "")
                            state = 16
                        Case 198
                            items(ConstantTable2.ConstantHashValue(329)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1122587), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2862), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            Dim listText As String = panel.ResolveText(StringTable.GetText(1122788), "")
                            items(ConstantTable2.ConstantHashValue(16)) = panel.FormatRaw(StringTable.GetText(1032750))
                            items(ConstantTable2.ConstantHashValue(27)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(1))
                            items(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1033039), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2193), ConstantTable2.ConstantHashValue(2863), listText, listHeight, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(109)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1038003), StringTable.GetText(1037953), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2864), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 107
                        Case 199
                            items(ConstantTable2.ConstantHashValue(1000)) = panel.FormatPlain(StringTable.GetText(1090833))
                            panel.SavePage()
                            panel.SetLeftMargin(ConstantTable2.ConstantHashValue(146))
                            items(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074643), StringTable.GetText(1122838), ConstantTable2.ConstantHashValue(2213), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922329), StringTable.GetText(953104), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922327), StringTable.GetText(1074778), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            state = 17
                        Case 200
                            Dim detailText As String = panel.ResolveText(StringTable.GetText(1055170), "")
                            items(ConstantTable2.ConstantHashValue(21)) = panel.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1059877), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2175), ConstantTable2.ConstantHashValue(2176), detailText, ConstantTable2.ConstantHashValue(160))
                            items(ConstantTable2.ConstantHashValue(110)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1055238), StringTable.GetText(1055298), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2177), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(213)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1055423), StringTable.GetText(1060188), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2178), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            items(ConstantTable2.ConstantHashValue(147)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(113), StringTable.GetText(1055370), StringTable.GetText(1055531), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2180))
                            items(ConstantTable2.ConstantHashValue(119)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(113), StringTable.GetText(1055463), StringTable.GetText(1055531), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2181))
                            state = 18
                        Case 201
                            items(ConstantTable2.ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2170), headerText, ConstantTable2.ConstantHashValue(339))
                            items(ConstantTable2.ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetText(922251))
                            items(ConstantTable2.ConstantHashValue(238)) = panel.FormatPlain(StringTable.GetText(922226))
                            items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(922329), StringTable.GetText(922322), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            items(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(922327), StringTable.GetText(922318), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2173))
                            toolWidth = ConstantTable2.ConstantHashValue(1232)
                            state = 106
                        Case 202
                            items(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1036993), StringTable.GetText(1052508), ConstantTable2.ConstantHashValue(2223), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1037058), StringTable.GetText(1050736), ConstantTable2.ConstantHashValue(2224), ConstantTable2.ConstantHashValue(223))
                            items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1104022), StringTable.GetText(1129950), ConstantTable2.ConstantHashValue(2225), ConstantTable2.ConstantHashValue(223))
                            panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                            ' Return is the only exit from this loop and ends the Sub.
                            Return
                        Case Else
                            ' An unmatched value restarts from the start state.
                            state = ConstantTable2.ConstantHashValue(338)
                    End Select
                Loop
            ' Kind 9 builds the same sorts of blocks as kinds 7 and 8, but in straight order. Each
            ' value is therefore set before it is read.
            Case 9
                title = StringTable.GetText(991449)
                maxIndex = ConstantTable2.ConstantHashValue(708)

                ReDim items(maxIndex)
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)

                ' The header is resolved from a single string here, whereas kinds 7 and 8 join two
                ' parts before resolving.
                Dim headerText As String = panel.ResolveText(StringTable.GetText(1129995), "")
                items(ConstantTable2.ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2170), headerText, ConstantTable2.ConstantHashValue(339))
                items(ConstantTable2.ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetText(922251))
                items(ConstantTable2.ConstantHashValue(238)) = panel.FormatPlain(StringTable.GetText(922226))
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetText(922329), StringTable.GetText(922322), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(112)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetText(922327), StringTable.GetText(922318), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2173))
                items(ConstantTable2.ConstantHashValue(107)) = panel.FormatPlain(StringTable.GetText(1130190))
                items(ConstantTable2.ConstantHashValue(113)) = panel.FormatPlain(StringTable.GetText(1130253))
                items(ConstantTable2.ConstantHashValue(23)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1087321), StringTable.GetText(1055531), ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(2869), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(147)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(113), StringTable.GetText(1130407), StringTable.GetText(1130481), ConstantTable2.ConstantHashValue(2179), ConstantTable2.ConstantHashValue(2870))
                items(ConstantTable2.ConstantHashValue(116)) = panel.FormatPlain(StringTable.GetText(922480))
                ' Each typed button gets its own resolved text, and both are built before the
                ' buttons that use them.
                Dim listText1 As String = panel.ResolveText(StringTable.GetText(1130443), "")
                items(ConstantTable2.ConstantHashValue(16)) = panel.FormatRaw(StringTable.GetText(1128473))
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(108)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1128530), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2871), ConstantTable2.ConstantHashValue(2872), listText1, ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1128651), StringTable.GetText(1121999), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2873), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1122223), StringTable.GetText(1120313), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2874), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(659), StringTable.GetText(1120274), StringTable.GetText(1120336), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2875))
                items(ConstantTable2.ConstantHashValue(114)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1120570), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2876), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(1119649), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(993), ConstantTable2.ConstantHashValue(2877))
                Dim listText2 As String = panel.ResolveText(StringTable.GetText(1119864), "")
                items(ConstantTable2.ConstantHashValue(135)) = panel.FormatRaw(StringTable.GetText(1118942))
                items(ConstantTable2.ConstantHashValue(137)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1118998), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2878), ConstantTable2.ConstantHashValue(2879), listText2, ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(138)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1119097), StringTable.GetText(1119046), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2880), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(329)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(0), StringTable.GetText(1142359), StringTable.GetText(1038141), ConstantTable2.ConstantHashValue(2881), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(82)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetText(1140001), StringTable.GetText(1140640), ConstantTable2.ConstantHashValue(993), ConstantTable2.ConstantHashValue(2882))
                items(ConstantTable2.ConstantHashValue(335)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1140633), StringTable.GetText(1119046), ConstantTable2.ConstantHashValue(175), ConstantTable2.ConstantHashValue(2883), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(303)) = panel.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1140717), StringTable.GetText(976268), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(2884))
                items(ConstantTable2.ConstantHashValue(634)) = panel.FormatRaw(StringTable.GetText(1036946))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                items(ConstantTable2.ConstantHashValue(118)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(19), StringTable.GetText(976686), StringTable.GetText(1140640), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(2270), "", ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The item area changes for the button block and is changed again before the list
                ' block.
                panel.SetItemArea(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(80)) = panel.FormatPlain(StringTable.GetText(1005762))
                items(ConstantTable2.ConstantHashValue(81)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1138764), StringTable.GetText(1130481), ConstantTable2.ConstantHashValue(2885), ConstantTable2.ConstantHashValue(2886), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(339)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1139000), StringTable.GetText(1130481), ConstantTable2.ConstantHashValue(2885), ConstantTable2.ConstantHashValue(2886), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetText(1130537))
                items(ConstantTable2.ConstantHashValue(35)) = panel.BuildButtonWithHeight(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1003737), StringTable.GetText(1130500), ConstantTable2.ConstantHashValue(2887), ConstantTable2.ConstantHashValue(2888), ConstantTable2.ConstantHashValue(137))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1309))
                items(ConstantTable2.ConstantHashValue(245)) = panel.FormatPlain(StringTable.GetText(939343))
                items(ConstantTable2.ConstantHashValue(681)) = panel.BuildLabelTextBasic(StringTable.GetText(1038371), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelTextSimple(StringTable.GetText(1037643), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2210), panel.ResolveText(StringTable.GetText(1037872), ""))
                panel.BeginRowAdd()
                items(ConstantTable2.ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), "", StringTable.GetText(976268), ConstantTable2.ConstantHashValue(2036), ConstantTable2.ConstantHashValue(2211), "", ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(1))
                panel.EndRowAdd()

                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), items, panel)
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(708)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelB()
                ' The widths and the offset are set after the default layout and before the first
                ' titles. secondWidth uses a different constant here, and both widths are reset
                ' before the footers.
                Dim firstWidth As Integer = ConstantTable2.ConstantHashValue(146)
                Dim secondWidth As Integer = ConstantTable2.ConstantHashValue(147)
                Dim topOffset As Integer = ConstantTable2.ConstantHashValue(206)
                items(ConstantTable2.ConstantHashValue(309)) = panel.TextHeadingC()
                panel.SavePage()
                items(ConstantTable2.ConstantHashValue(3)) = panel.MakeTitle(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(48)) = panel.MakeTitle(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(18)) = panel.MakeTitle(StringTable.GetText(1130817), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetText(1130932), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(20)) = panel.MakeTitle(StringTable.GetText(1130909), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(22)) = panel.MakeTitle(StringTable.GetText(1131028), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                ' BackupPage and RestorePage begin the second set of titles. The RestoreBackup
                ' below ends it, and the row height is returned to 0 afterwards.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantTable2.ConstantHashValue(708))
                items(ConstantTable2.ConstantHashValue(4)) = panel.MakeTitle(StringTable.GetText(1036993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                items(ConstantTable2.ConstantHashValue(10)) = panel.MakeTitle(StringTable.GetText(1037058), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                items(ConstantTable2.ConstantHashValue(8)) = panel.MakeTitle(StringTable.GetText(1137534), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                items(ConstantTable2.ConstantHashValue(19)) = panel.MakeTitle(StringTable.GetText(1137569), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                items(ConstantTable2.ConstantHashValue(121)) = panel.MakeTitle(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), topOffset, ConstantTable2.ConstantHashValue(0), secondWidth)
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(1009)) = panel.FormatPlain(StringTable.GetText(939643))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetText(939621), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(2889), items, panel, ConstantTable2.ConstantHashValue(218))
                panel.SetItemArea(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
                items(ConstantTable2.ConstantHashValue(166)) = panel.TextHeadingE()
                panel.SavePage()
                ' Both widths are reset to one value so that every footer uses the same width.
                firstWidth = ConstantTable2.ConstantHashValue(146)
                secondWidth = ConstantTable2.ConstantHashValue(146)
                items(ConstantTable2.ConstantHashValue(24)) = panel.MakeFooter(StringTable.GetText(922329), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetText(922327), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(203)) = panel.MakeFooter(StringTable.GetText(1137534), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetText(1137569), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(221)) = panel.MakeFooter(StringTable.GetText(1036993), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(249)) = panel.MakeFooter(StringTable.GetText(1037058), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeFooter(StringTable.GetText(939536), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), topOffset, ConstantTable2.ConstantHashValue(0), firstWidth)
                panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(1000)) = panel.FormatPlain(StringTable.GetText(1090833))
                ' The page is saved after the footers and before the buttons. Keep new footers
                ' above this call.
                panel.SavePage()
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(146))
                'ボタン
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1074643), StringTable.GetText(1136425), ConstantTable2.ConstantHashValue(2890), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922329), StringTable.GetText(953104), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(922327), StringTable.GetText(1074778), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1136461), StringTable.GetText(1136639), ConstantTable2.ConstantHashValue(2216), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1136588), StringTable.GetText(1134694), ConstantTable2.ConstantHashValue(2272), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1134739), StringTable.GetText(1134875), ConstantTable2.ConstantHashValue(2450), ConstantTable2.ConstantHashValue(223))
                ' The second button group is built on the alternate page and ends with
                ' RestoreBackup. Keep new buttons of this group between the two calls.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantTable2.ConstantHashValue(1290))
                ' The left margin changes for the second button group, so it differs from the
                ' first group's margin.
                panel.SetLeftMargin(ConstantTable2.ConstantHashValue(147))
                items(ConstantTable2.ConstantHashValue(218)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1036993), StringTable.GetText(1052508), ConstantTable2.ConstantHashValue(2223), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1037058), StringTable.GetText(1050736), ConstantTable2.ConstantHashValue(2224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1137534), StringTable.GetText(1135059), ConstantTable2.ConstantHashValue(2891), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(1137569), StringTable.GetText(1135041), ConstantTable2.ConstantHashValue(2892), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetText(939536), StringTable.GetText(951587), ConstantTable2.ConstantHashValue(814), ConstantTable2.ConstantHashValue(223))
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantTable2.ConstantHashValue(0))
        End Select
    End Sub
End Module
