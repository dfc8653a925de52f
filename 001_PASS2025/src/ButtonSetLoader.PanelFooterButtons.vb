Partial Module ButtonSetLoader
    ''' <summary>
    ''' Fills footer slots in `buttons` for the panel chosen by `panelIndex` and sets that panel's
    ''' position, heading and margins. Every slot index comes from `ConstantTable2`, so `buttons`
    ''' must already be long enough for the largest index the chosen case writes, or the write
    ''' throws `IndexOutOfRangeException`. Slots a case does not name are never cleared, so text
    ''' left by an earlier call for another panel stays in them.
    ''' </summary>
    Public Sub LoadButtons(panelIndex As Integer, ByRef buttons As String(), ByRef panel As PanelLayoutHelper.PanelState)
        ' Runs before the switch with the same arguments for every index, so all panels share one
        ' position. Only the margins differ per case.
        panel.SetPosition(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
        ' The heading slot is written before the switch, so every index gets a heading, including
        ' indexes that match no case below.
        buttons(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
        ' The switch reads this copy, so `panelIndex` is left as passed. Each index from 0 to 31
        ' has its own `Case`, with no ranges or shared labels. Indexes that behave alike, such as
        ' 11 and 12 or 30 and 31, therefore keep separate bodies that must be kept in step by
        ' hand. For example, 12 runs only the `Case 12` body. No case writes through lookup 64, so
        ' the heading set above is the only write made through that lookup.
        Dim selection As Integer = panelIndex
        ' There is no `Case Else`. A `panelIndex` below 0 or above 31 only gets the position and
        ' heading above: `SetMargins` is not called and no footer slot is written.
        Select Case selection
            ' Cases 0 to 2 write the same three slots. They differ only in the first margin value
            ' and in the text put into the slot from `ConstantHashValue(20)`.
            Case 0
                ' The second margin argument is `ConstantHashValue(206)` in every case of this
                ' switch; only the first argument varies per panel.
                panel.SetMargins(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                ' Every `MakeFooter` call in this method passes the same six layout arguments
                ' (lookups 15, 210 and 219, then three lookups of 0), so footers differ only in
                ' text and slot. The slots from lookups 41 and 19 receive the same two texts in
                ' every case, including both loop-driven cases.
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' If `GetString` or `MakeFooter` throws here, the margins are already set and slot
                ' 41 already holds its new text, while this slot and the later ones keep what they
                ' held before. Nothing already written is undone. The same holds for every later
                ' write in every case.
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2398332 and margin lookup 191 are used only by case 0. Together they are
                ' all that set this panel apart from cases 1 and 2.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398332), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Nothing follows the outer `Select`, so each `Exit Sub` ends the call just as
                ' reaching `End Select` would. Code added after the `Select` would still be
                ' skipped for every handled index.
                Exit Sub
            ' Same slots as case 0. Only the first margin value and the slot 20 text differ.
            Case 1
                ' Margin lookup 115 appears only in this case.
                panel.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2398275 is used only by case 1.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398275), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 0 to 2 write three slots each and nothing more. If index 1 follows an
                ' earlier call for index 23, slots 109, 110, 21 and 111 still hold case 23's texts
                ' after this call returns.
                Exit Sub
            ' This first margin value is used by no other case.
            Case 2
                panel.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2398379 appears only in case 2.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398379), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Cases 3 to 10 share the first four slots and texts written here. Cases 4 to 10 each
            ' add one more slot, from lookup 111.
            Case 3
                ' Margin lookup 90 is the most used first margin. Eleven cases pass it: 3, 4, 5,
                ' 7, 11, 12, 13, 14, 16, 30 and 31.
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2398339 fills slot 20 in every case from 3 to 15 and again in case 23. No
                ' other case uses it.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2398458 goes into slot 110 only in cases 3 to 10. Cases 11 to 15 put
                ' 2420051 there instead.
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 3 makes the same calls as case 4 without the slot 111 write. Calling index
                ' 4 and then index 3 therefore leaves case 4's slot 111 text in the array, because
                ' this case neither writes nor clears that slot.
                Exit Sub
            ' Cases 4 to 10 differ only in the slot 111 text and in the first margin value. The
            ' margin is lookup 90 for cases 4, 5 and 7, lookup 146 for cases 6, 8 and 10, and
            ' lookup 1194 for case 9.
            Case 4
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The same text appears in slot 111 in case 13 and in slot 5 in case 24.
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398480), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Slot 111 text 2398651 is shared with case 14 (slot 111) and case 25 (slot 5).
            Case 5
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398651), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Same margin as cases 8, 10 and 15.
            Case 6
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2398710 in slot 111 is used only by case 6.
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398710), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Slot 111 text 2398773 appears in no other case.
            Case 7
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398773), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Slot 111 text 2398728 appears in no other case.
            Case 8
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398728), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Slot 111 text 2398804 appears in no other case.
            Case 9
                ' Margin lookup 1194 is used only by this case.
                panel.SetMargins(ConstantTable2.ConstantHashValue(1194), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398804), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Case 15 repeats this slot 111 text and this margin, and differs only in the slot 110
            ' text.
            Case 10
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2398458), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2399044), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Cases 11 and 12 make exactly the same calls with the same arguments. A change meant
            ' for both has to be made in both.
            Case 11
                ' Apart from the slot 110 text, this case makes the same calls as case 3. It uses
                ' margin lookup 90, puts the same texts in slots 41, 19 and 20, and makes no slot
                ' 111 write.
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2420051 in slot 110 is what separates cases 11 to 15 from cases 3 to 10.
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2420051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Identical to case 11.
            Case 12
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2420051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Cases 13, 14 and 15 mirror cases 4, 5 and 10. They use the same margin and the same
            ' slot 111 text, and differ only in the slot 110 text.
            Case 13
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2420051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398480), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Mirrors case 5 apart from slot 110.
            Case 14
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2420051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2398651), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Mirrors case 10 apart from slot 110.
            Case 15
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2420051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2399044), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Cases 16 and 17 write the same four slots and share the slot 110 text. They differ
            ' in the first margin value and the slot 20 text.
            Case 16
                ' This case uses margin lookup 90 like cases 3 to 5. Its slot 20 and slot 110
                ' texts appear in none of cases 0 to 15.
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2416961 is used only by case 16.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2416961), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2416965 goes into slot 110 here and in case 17, but into slot 109 in cases
                ' 30 and 31.
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2416965), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 16 and 17 write no slot 111. After an earlier call for case 10, for
                ' example, case 10's slot 111 text is still in the array when this call returns.
                Exit Sub
            ' Margin lookup 89 is used only by this case.
            Case 17
                panel.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2417067 is used only by case 17.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2417067), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2416965), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Case 27 uses the same margin and the same slot 20 text, then adds slots 5, 21 and
            ' 110.
            Case 18
                panel.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2417290), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 18 writes only slots 41, 19 and 20. Case 27 shares this margin and slot 20
                ' text, so after an earlier call for case 27, slots 5, 21 and 110 still hold case
                ' 27's texts once this case returns.
                Exit Sub
            ' Cases 19 and 20 share the slot 20 text but use different margins. Case 20 adds two
            ' more slots.
            Case 19
                ' Margin lookup 92 appears only in this case.
                panel.SetMargins(ConstantTable2.ConstantHashValue(92), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2417369), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            Case 20
                ' Margin lookup 339 is used only by this case.
                panel.SetMargins(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2417369), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2417502 goes into slot 110 only here.
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2417502), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The slot from lookup 213 is written only by this case.
                buttons(ConstantTable2.ConstantHashValue(213)) = panel.MakeFooter(StringTable.GetString(2417593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Case 28 repeats this margin and these four slots, then adds slot 110.
            Case 21
                panel.SetMargins(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2423845), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 21 is first written in this case. Every case from 21 to 31 writes it,
                ' always with text 2424015, and no case below 21 touches it. A call for an index
                ' under 21 therefore leaves in place any slot 21 text from an earlier call for a
                ' higher-numbered panel.
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' The slot 110 text 2424416 is shared by cases 22 to 29 wherever they write slot 110.
            Case 22
                ' Margin lookup 116 appears only in this case.
                panel.SetMargins(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2424112 is used only by case 22.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2424112), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' With this write the case holds the same five slots as case 28, with the same
                ' texts in slots 41, 19, 21 and 110. The two panels differ only in the margin
                ' lookup and the slot 20 text.
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Case 29 uses the same margin value and also writes seven slots. Its slot 20 and slot
            ' 5 texts differ, and it writes the 2424416 text to slot 118 instead of slot 110.
            Case 23
                panel.SetMargins(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Among the cases from 21 upward, only this one gives slot 20 text 2398339, the
                ' text used by cases 3 to 15.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2398339), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2424516 is the slot 109 text for cases 23 to 26. No case before 23 writes
                ' slot 109, and cases 30 and 31 write it with a different text.
                buttons(ConstantTable2.ConstantHashValue(109)) = panel.MakeFooter(StringTable.GetString(2424516), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2424615 fills slot 111 in cases 23 to 26 and in case 29.
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2424615), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Compared with case 23, cases 24 to 26 keep its texts in slots 41, 19, 109, 110, 21
            ' and 111, change the margin and the slot 20 text, and add slot 5.
            Case 24
                ' Cases 24, 25 and 26 share this margin. They write the same eight slots with the
                ' same texts except slot 5.
                panel.SetMargins(ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(206))
                ' `state` is a seed, not a slot or case number. Each pass XORs it with
                ' `ConstantHashValue(637)`, and the result selects one step. Each step writes one
                ' slot and then stores the input for the next pass. The order of the `MakeFooter`
                ' calls is therefore set by this chain of values, not by the order the cases
                ' appear in.
                Dim state As Integer = ConstantTable2.ConstantHashValue(7)
                ' The loop has no condition. It is left only through the `Exit Sub` in case 189,
                ' so it ends only if the table values lead the chain to 189.
                Do
                    ' On the first pass the value matched is entry 7 Xor entry 637, so those two
                    ' table entries alone decide which step runs first and which slot is written
                    ' first. XOR of two `Integer` values cannot overflow.
                    state = state Xor ConstantTable2.ConstantHashValue(637)
                    ' Because `x Xor k Xor k` equals `x`, a step that should lead next to label L
                    ' must store `L Xor k`, where k is the entry 637 value. To move or add a step,
                    ' compute its stored value this way and do not write the label itself.
                    Select Case state
                        ' The labels 181 to 189 are compared against the value after XOR. Changing
                        ' entry 637 or entry 7 in `ConstantTable2`, or any literal assigned to
                        ' `state`, changes which step runs next.
                        Case 181
                            ' Moving these `Case` blocks within the `Select` changes nothing,
                            ' since each label matches one exact value. Changing a label number or
                            ' a stored value changes the order of the writes or whether the exit
                            ' at 189 is ever reached.
                            buttons(ConstantTable2.ConstantHashValue(109)) = panel.MakeFooter(StringTable.GetString(2424516), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' This value is XORed again before it is matched, so it is not itself
                            ' the next case label.
                            state = 3
                        Case 182
                            ' The value stored after this write is entry 0, the same entry passed
                            ' as the last three arguments to every `MakeFooter` call. A change to
                            ' entry 0 would therefore alter both those footers and the step this
                            ' chain reaches next.
                            buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' This step takes its next input from the table rather than from a
                            ' literal.
                            state = ConstantTable2.ConstantHashValue(0)
                        Case 183
                            buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 14
                        Case 184
                            buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2424615), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 1
                        Case 185
                            ' Text 2424684 in slot 20 is shared by cases 24, 25 and 26 and used
                            ' nowhere else.
                            buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2424684), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 2
                        Case 186
                            ' Slot 5 text 2398480 is what separates this panel from cases 25 and
                            ' 26.
                            buttons(ConstantTable2.ConstantHashValue(5)) = panel.MakeFooter(StringTable.GetString(2398480), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' The literals stored by the steps, 3, 14, 1, 2, 13, 5 and 15, are all
                            ' different. XOR with one key maps different inputs to different
                            ' results, so no two of those steps lead to the same label. Only the
                            ' value stored by step 182 comes from the table rather than from this
                            ' code.
                            state = 13
                        Case 187
                            buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 5
                        Case 188
                            buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            state = 15
                        Case 189
                            ' The only way out of the loop and out of the method for this panel.
                            Exit Sub
                        Case Else
                            ' An unmatched value restarts the chain from the seed. Steps that
                            ' already ran run again and overwrite their slots with the same text,
                            ' so the end result holds only if the chain later reaches the exit.
                            state = ConstantTable2.ConstantHashValue(7)
                    End Select
                Loop
            Case 25
                panel.SetMargins(ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(206))
                ' Same scheme with a different seed (entry 68) and key (entry 218). Entry 218 is
                ' the same table entry passed as the first position argument on entry to this
                ' method.
                Dim stage As Integer = ConstantTable2.ConstantHashValue(68)
                ' As in case 24, this loop has no condition and only the step at label 188 leaves
                ' it. The method does not return for index 25 until the chain gets there.
                Do
                    ' The labels below, 180 to 188, are matched after this XOR. Every literal
                    ' assigned to `stage` is an input to this XOR, not a label.
                    stage = stage Xor ConstantTable2.ConstantHashValue(218)
                    ' On the first pass the value matched is entry 68 Xor entry 218, so those two
                    ' entries alone choose the first step. Because the position call at the top of
                    ' the method also reads entry 218, changing that entry both moves the panel
                    ' and reroutes this chain.
                    Select Case stage
                        ' Label numbers here do not carry the meaning they have in case 24. Here
                        ' 181 writes slot 21, while in case 24 it writes slot 109. Each chain has
                        ' to be read and edited against its own seed, key and labels.
                        Case 180
                            buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2424615), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' The values stored in this chain, 28, 30, 18, 31, 19, 16, 22 and 29,
                            ' are all different, so no two steps lead to the same next label. To
                            ' send a step to label L, store L Xor the entry 218 value.
                            stage = 28
                        Case 181
                            buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 30
                        Case 182
                            buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2424684), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 18
                        Case 183
                            buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 31
                        Case 184
                            ' Slot 5 text 2398651 is what separates this panel from cases 24 and
                            ' 26.
                            buttons(ConstantTable2.ConstantHashValue(5)) = panel.MakeFooter(StringTable.GetString(2398651), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 19
                        Case 185
                            buttons(ConstantTable2.ConstantHashValue(109)) = panel.MakeFooter(StringTable.GetString(2424516), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 16
                        Case 186
                            buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 22
                        Case 187
                            buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stage = 29
                        Case 188
                            ' The only way out of the loop and out of the method for this panel.
                            Exit Sub
                        Case Else
                            ' An unmatched value restarts from the seed. Any slot already written
                            ' is written again with the same text.
                            stage = ConstantTable2.ConstantHashValue(68)
                    End Select
                Loop
            ' Writes the same eight slots as cases 24 and 25 in straight-line order. Only the slot
            ' 5 text differs.
            Case 26
                ' This case uses the same margin as cases 24 and 25 but has no loop. The eight
                ' writes run once each, in the order shown, and the method then returns.
                panel.SetMargins(ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(206))
                ' The write order here differs from the other straight-line cases: slots 21 and
                ' 111 come before slot 20, and slot 110 comes last. Order changes the result only
                ' if two lookups ever give the same index, since the later write to a slot wins.
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2424615), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2424684), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 5 text 2422469 appears in no other case.
                buttons(ConstantTable2.ConstantHashValue(5)) = panel.MakeFooter(StringTable.GetString(2422469), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(109)) = panel.MakeFooter(StringTable.GetString(2424516), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Unlike cases 24 and 25, which slots get written here, and how many, does not
                ' depend on a chain of table values.
                Exit Sub
            ' Extends case 18 with slots 5, 21 and 110, keeping its margin and slot 20 text.
            Case 27
                panel.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2417290), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 5 text 2422633 appears in no other case.
                buttons(ConstantTable2.ConstantHashValue(5)) = panel.MakeFooter(StringTable.GetString(2422633), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 27 writes no slot 109 or slot 111. After an earlier call for case 26, those
                ' two slots keep case 26's texts.
                Exit Sub
            ' Extends case 21 with slot 110, keeping its margin and its first four slots.
            Case 28
                panel.SetMargins(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2423845), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Same margin as case 23. The slot 20 text matches cases 21 and 28.
            Case 29
                panel.SetMargins(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2423845), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 2420780 in slot 5 is used only by case 29. Five cases write slot 5 (24 to
                ' 27 and 29), and each puts a different text there.
                buttons(ConstantTable2.ConstantHashValue(5)) = panel.MakeFooter(StringTable.GetString(2420780), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 118 is written only by this case.
                buttons(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(2424416), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2424615), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 29 writes neither slot 109 nor slot 110. After an earlier call for case 23,
                ' which shares this margin, slot 109 still holds 2424516 and slot 110 still holds
                ' 2424416, so 2424416 then sits in both slot 110 and slot 118.
                Exit Sub
            ' Cases 30 and 31 make exactly the same calls with the same arguments. A change meant
            ' for both has to be made in both.
            Case 30
                ' Among cases 21 to 31, only cases 30 and 31 use margin lookup 90.
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot 20 text 2421049 and the slot 110 and 111 texts below appear only in cases
                ' 30 and 31.
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2421049), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(109)) = panel.MakeFooter(StringTable.GetString(2416965), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2421020), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2421101), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Exit Sub
            ' Identical to case 30.
            Case 31
                panel.SetMargins(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(206))
                buttons(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2393823), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(19)) = panel.MakeFooter(StringTable.GetString(2400179), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(20)) = panel.MakeFooter(StringTable.GetString(2421049), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(109)) = panel.MakeFooter(StringTable.GetString(2416965), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(110)) = panel.MakeFooter(StringTable.GetString(2421020), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(2424015), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(2421101), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Index 31 is the last handled value. A new panel number needs its own `Case` in
                ' this `Select`, because no fallback branch writes footers or margins.
                Exit Sub
        End Select
    End Sub
End Module
