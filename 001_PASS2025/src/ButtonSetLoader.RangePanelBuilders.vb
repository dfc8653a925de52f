' Builds the text entries for one group of a button panel in three layout variants, writing each
' result into a caller-supplied items array at the slot indexes the caller passes. Each builder
' takes a mode that selects the group name, the range caption and the unit text, and also decides
' whether column headings and a plain header label are emitted. Every entry is produced through
' the shared PanelState, whose OpenGroup/CloseGroup calls bracket related entries. Horizontal
' positions come from one chain of spans and gaps, and all sizes and strings come from
' ConstantTable2.ConstantHashValue and StringTable.GetString lookups. BuildPanelB drops the range
' entry for the ConstantHashValue(1) mode and passes fixed arguments for its third button, while
' BuildPanelC adds an extra button column and a kind parameter that selects the range type.
Partial Module ButtonSetLoader

    ''' <summary>
    ''' Fills items for one group in the first layout. Preconditions: tops and captions need entries
    ''' at ConstantHashValue(0), (1), (2) and (12). items must be large enough for the slot
    ''' parameters and for the fixed heading indexes used below. When mode is not
    ''' ConstantHashValue(1), it must be a valid groupNames index.
    ''' </summary>
    Private Sub BuildPanelA(mode As Integer, tops() As Integer, captions() As String, slotFirst As Integer, slotSecond As Integer, slotHeader As Integer, slotRange As Integer, slotSpare As Integer, slotThird As Integer, ByRef items() As String, ByRef state As PanelLayoutHelper.PanelState)
        ' tops supplies vertical values: entry ConstantHashValue(0) for the header button, (1) or
        ' (2) for the range entry depending on mode, and (12) for the third button.
        Dim headerTop As Integer = tops(ConstantTable2.ConstantHashValue(0))

        Dim rangeTopA As Integer = tops(ConstantTable2.ConstantHashValue(1))
        Dim rangeTopB As Integer = tops(ConstantTable2.ConstantHashValue(2))
        Dim thirdTop As Integer = tops(ConstantTable2.ConstantHashValue(12))
        Dim caption0 As String = captions(ConstantTable2.ConstantHashValue(0))
        Dim caption1 As String = captions(ConstantTable2.ConstantHashValue(1))
        Dim caption2 As String = captions(ConstantTable2.ConstantHashValue(2))
        Dim caption3 As String = captions(ConstantTable2.ConstantHashValue(12))
        Dim columns As Integer = ConstantTable2.ConstantHashValue(12)
        Dim firstSpan As Integer = ConstantTable2.ConstantHashValue(89)
        Dim secondSpan As Integer = ConstantTable2.ConstantHashValue(149)
        Dim thirdSpan As Integer = ConstantTable2.ConstantHashValue(353)
        Dim fourthSpan As Integer = ConstantTable2.ConstantHashValue(206)
        Dim indent As Integer = ConstantTable2.ConstantHashValue(19)
        Dim startPos As Integer = indent
        ' Column positions accumulate from left to right. Each one is the previous position plus a
        ' span plus a small ConstantHashValue gap, except pos1, which subtracts its gap. Traced
        ' symbolically, pos3 = indent + firstSpan - ConstantHashValue(7) + fourthSpan +
        ' ConstantHashValue(4) + thirdSpan + ConstantHashValue(15), so widening any span shifts
        ' every later column.
        Dim pos1 As Integer = startPos + firstSpan - ConstantTable2.ConstantHashValue(7)
        Dim pos2 As Integer = pos1 + fourthSpan + ConstantTable2.ConstantHashValue(4)
        Dim pos3 As Integer = pos2 + thirdSpan + ConstantTable2.ConstantHashValue(15)
        Dim buttonPos As Integer = pos3
        Dim pos4 As Integer = pos3 + secondSpan + ConstantTable2.ConstantHashValue(15)
        ' buttonPos is read from pos3 again after the SwapIntValues call, so the first two buttons
        ' use whatever pos3 holds once that call returns. pos4, as left by the call, places the
        ' right-hand headings and the third button.
        NumericHelpers.SwapIntValues(pos3, pos4)
        buttonPos = pos3

        Dim rangeCaption As String
        Dim unitText As String
        Dim groupPrefix As String
        Dim rangeTop As Integer
        Dim toolTip As String

        ' The ConstantHashValue(1) mode takes caption0 and the ConstantHashValue(2) mode takes
        ' caption1. Every other mode, including any value without a group name, falls through to
        ' caption2.
        Select Case mode

            Case ConstantTable2.ConstantHashValue(1)
                rangeCaption = caption0

            Case ConstantTable2.ConstantHashValue(2)
                rangeCaption = caption1

            Case Else
                rangeCaption = caption2

        End Select

        ' Column headings are emitted only for the ConstantHashValue(1) mode. They go to fixed
        ' items indexes rather than the slot parameters, so a call with another mode leaves those
        ' entries as they were. Each heading row has its own OpenGroup/CloseGroup pair, and both
        ' pairs are closed before the header group opens below.
        If mode = ConstantTable2.ConstantHashValue(1) Then
            items(ConstantTable2.ConstantHashValue(316)) = state.BuildLabelSizedSimple("", indent)
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(177)) = state.BuildLabelSizedSimple(StringTable.GetString(2521048), pos1)
            ' Headings for the pos2 column sit ConstantHashValue(12) left of pos2, while the range
            ' entry below starts at pos2 itself.
            items(ConstantTable2.ConstantHashValue(743)) = state.BuildLabelSizedSimple("", pos2 - ConstantTable2.ConstantHashValue(12))
            items(ConstantTable2.ConstantHashValue(386)) = state.BuildLabelSizedSimple("", pos3)
            ' Several items indexes at pos3 receive the same string entry, and each index gets its
            ' own separately built result.
            items(ConstantTable2.ConstantHashValue(360)) = state.BuildLabelSizedSimple(StringTable.GetString(2503791), pos3)
            items(ConstantTable2.ConstantHashValue(364)) = state.BuildLabelSizedSimple(StringTable.GetString(2503791), pos3)
            items(ConstantTable2.ConstantHashValue(2038)) = state.BuildLabelSizedSimple(StringTable.GetString(2520962), pos4)
            state.CloseGroup()
            items(ConstantTable2.ConstantHashValue(77)) = state.BuildLabelSizedSimple(StringTable.GetString(2520949), indent)
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(740)) = state.BuildLabelSizedSimple(StringTable.GetString(2521064), pos1)
            items(ConstantTable2.ConstantHashValue(1528)) = state.BuildLabelSizedSimple(StringTable.GetString(2492331), pos2 - ConstantTable2.ConstantHashValue(12))
            items(ConstantTable2.ConstantHashValue(1550)) = state.BuildLabelSizedSimple(StringTable.GetString(2521083), pos3)
            items(ConstantTable2.ConstantHashValue(1105)) = state.BuildLabelSizedSimple(StringTable.GetString(2505488), pos3)
            items(ConstantTable2.ConstantHashValue(416)) = state.BuildLabelSizedSimple(StringTable.GetString(2505488), pos3)
            items(ConstantTable2.ConstantHashValue(1370)) = state.BuildLabelSizedSimple(StringTable.GetString(2505488), pos3)
            items(ConstantTable2.ConstantHashValue(1850)) = state.BuildLabelSizedSimple(StringTable.GetString(2520938), pos4)
            state.CloseGroup()
        End If

        ' The array's upper bound is one less than ConstantHashValue(31), so it holds that many
        ' entries, and twelve assignments fill it. An index that is never assigned stays Nothing,
        ' which & concatenates as an empty string. A mode at or beyond the array length throws
        ' IndexOutOfRangeException when groupNames(mode) is read below.
        Dim groupNames(ConstantTable2.ConstantHashValue(31) - 1) As String
        groupNames(ConstantTable2.ConstantHashValue(0)) = ""
        groupNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2521036)
        groupNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2519097)
        groupNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2519650)
        groupNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2519652)
        groupNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2519629)
        groupNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2519917)
        groupNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2520060)
        groupNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2511223)
        groupNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2511209)
        groupNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2511211)
        groupNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2511181)

        ' unitText splits modes at ConstantHashValue(12): modes up to and including that value
        ' take one string, and higher modes take the other. It is used only as the header button's
        ' caption.
        If mode <= ConstantTable2.ConstantHashValue(12) Then
            unitText = StringTable.GetString(2511171)
        Else
            unitText = StringTable.GetString(2511284)
        End If

        ' Both branches end with exactly one OpenGroup, which the CloseGroup at the end of the
        ' method closes. As a result, the range and button entries always sit inside the header's
        ' group. Adding an early exit between these two points would leave the group open.
        If mode = ConstantTable2.ConstantHashValue(1) Then
            ' For the ConstantHashValue(1) mode the header is a plain label showing
            ' groupNames(ConstantHashValue(1)). A second label sits one firstSpan to its right and
            ' uses the same string entry as the slotFirst button's caption.
            items(slotHeader) = state.BuildLabelWithCount(groupNames(ConstantTable2.ConstantHashValue(1)), startPos, ConstantTable2.ConstantHashValue(0))
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(221)) = state.BuildLabelWithCount(StringTable.GetString(2511171), startPos + firstSpan, ConstantTable2.ConstantHashValue(0))
            ' This prefix is the same string entry as groupNames(ConstantHashValue(1)), so the
            ' entry names for this mode embed that group name directly.
            groupPrefix = StringTable.GetString(2521036)
        Else
            ' Other modes build groupPrefix from a fixed string plus the mode's group name. Every
            ' entry name below embeds this prefix, so names differ between modes only through
            ' groupPrefix.
            groupPrefix = StringTable.GetString(2511660) & groupNames(mode)
            ' The tooltip joins the slot indexes of the range, first, second and third entries
            ' with one separator string. For example, slots 5, 6, 7 and 8 become 5, separator, 6,
            ' separator, 7, separator, 8. The list is passed through state.FormatTip with an empty
            ' second argument and wrapped in fixed start and end strings. It is the only non-empty
            ' tooltip in this method.
            toolTip = StringTable.GetString(2511649) & state.FormatTip(slotRange.ToString() & StringTable.GetString(2511653) & slotFirst.ToString() & StringTable.GetString(2511653) & slotSecond.ToString() & StringTable.GetString(2511653) & slotThird.ToString(), "") & StringTable.GetString(2524063)
            ' The header button takes headerTop, fourthSpan, startPos and firstSpan, and its
            ' caption is unitText rather than a group name.
            items(slotHeader) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2524050) & groupPrefix & StringTable.GetString(2524158) & groupNames(mode), unitText, ConstantTable2.ConstantHashValue(199), headerTop, toolTip, fourthSpan, startPos, firstSpan)
            state.OpenGroup()
        End If

        ' The range entry's vertical value comes from tops entry ConstantHashValue(1) for the
        ' ConstantHashValue(1) mode and from entry ConstantHashValue(2) for every other mode.
        If mode = ConstantTable2.ConstantHashValue(1) Then
            rangeTop = rangeTopA
        Else
            rangeTop = rangeTopB
        End If

        ' Here the range entry is built for every mode, starting at pos2 with width thirdSpan. Its
        ' type ConstantHashValue(1) and its name suffix are fixed, so only groupPrefix,
        ' rangeCaption and rangeTop vary with mode.
        items(slotRange) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(1), Enums._RangeType), StringTable.GetString(2524050) & groupPrefix & StringTable.GetString(2524132), rangeCaption, ConstantTable2.ConstantHashValue(3927), rangeTop, "", thirdSpan, pos2, ConstantTable2.ConstantHashValue(1))
        ' The first and second buttons both use buttonPos and secondSpan, so they share one
        ' column. They differ only in name suffix, caption and the two ConstantHashValue
        ' arguments.
        items(slotFirst) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2524050) & groupPrefix & StringTable.GetString(2524126), StringTable.GetString(2511171), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3933), "", secondSpan, buttonPos, columns)
        items(slotSecond) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2524050) & groupPrefix & StringTable.GetString(2530362), StringTable.GetString(2530347), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(269), "", secondSpan, buttonPos, columns)
        ' The third button sits at pos4 and is the only entry whose caption and vertical value
        ' come from the ConstantHashValue(12) entries of the caller's arrays.
        items(slotThird) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2524050) & groupPrefix & StringTable.GetString(2530350), caption3, ConstantTable2.ConstantHashValue(3932), thirdTop, "", secondSpan, pos4, columns)
        ' Closes the single group opened on either header branch.
        state.CloseGroup()
    End Sub

    ''' <summary>
    ''' Follows BuildPanelA's layout with its own string entries. The differences are the range type
    ''' ConstantHashValue(674), no range entry for the ConstantHashValue(1) mode, and fixed
    ''' arguments for the third button.
    ''' </summary>
    Private Sub BuildPanelB(mode As Integer, tops() As Integer, captions() As String, slotFirst As Integer, slotSecond As Integer, slotHeader As Integer, slotRange As Integer, slotSpare As Integer, slotThird As Integer, ByRef items() As String, ByRef state As PanelLayoutHelper.PanelState)
        Dim headerTop As Integer = tops(ConstantTable2.ConstantHashValue(0))

        Dim rangeTopA As Integer = tops(ConstantTable2.ConstantHashValue(1))
        Dim rangeTopB As Integer = tops(ConstantTable2.ConstantHashValue(2))
        Dim thirdTop As Integer = tops(ConstantTable2.ConstantHashValue(12))
        Dim caption0 As String = captions(ConstantTable2.ConstantHashValue(0))
        Dim caption1 As String = captions(ConstantTable2.ConstantHashValue(1))
        Dim caption2 As String = captions(ConstantTable2.ConstantHashValue(2))
        Dim caption3 As String = captions(ConstantTable2.ConstantHashValue(12))
        Dim columns As Integer = ConstantTable2.ConstantHashValue(12)
        Dim firstSpan As Integer = ConstantTable2.ConstantHashValue(89)
        Dim secondSpan As Integer = ConstantTable2.ConstantHashValue(149)
        Dim thirdSpan As Integer = ConstantTable2.ConstantHashValue(353)
        Dim fourthSpan As Integer = ConstantTable2.ConstantHashValue(206)
        Dim indent As Integer = ConstantTable2.ConstantHashValue(19)
        Dim startPos As Integer = indent
        Dim pos1 As Integer = startPos + firstSpan - ConstantTable2.ConstantHashValue(7)
        Dim pos2 As Integer = pos1 + fourthSpan + ConstantTable2.ConstantHashValue(4)
        Dim pos3 As Integer = pos2 + thirdSpan + ConstantTable2.ConstantHashValue(15)
        Dim buttonPos As Integer = pos3
        Dim pos4 As Integer = pos3 + secondSpan + ConstantTable2.ConstantHashValue(15)
        NumericHelpers.SwapIntValues(pos3, pos4)
        buttonPos = pos3

        Dim rangeCaption As String
        Dim unitText As String
        Dim groupPrefix As String
        Dim rangeTop As Integer
        Dim toolTip As String

        Select Case mode

            Case ConstantTable2.ConstantHashValue(1)
                rangeCaption = caption0

            Case ConstantTable2.ConstantHashValue(2)
                rangeCaption = caption1

            Case Else
                rangeCaption = caption2

        End Select

        If mode = ConstantTable2.ConstantHashValue(1) Then
            items(ConstantTable2.ConstantHashValue(316)) = state.BuildLabelSizedSimple("", indent)
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(177)) = state.BuildLabelSizedSimple(StringTable.GetString(2541775), pos1)
            items(ConstantTable2.ConstantHashValue(743)) = state.BuildLabelSizedSimple("", pos2 - ConstantTable2.ConstantHashValue(12))
            items(ConstantTable2.ConstantHashValue(386)) = state.BuildLabelSizedSimple("", pos3)
            items(ConstantTable2.ConstantHashValue(360)) = state.BuildLabelSizedSimple(StringTable.GetString(2529799), pos3)
            items(ConstantTable2.ConstantHashValue(364)) = state.BuildLabelSizedSimple(StringTable.GetString(2529799), pos3)
            items(ConstantTable2.ConstantHashValue(2038)) = state.BuildLabelSizedSimple(StringTable.GetString(2541857), pos4)
            state.CloseGroup()
            items(ConstantTable2.ConstantHashValue(77)) = state.BuildLabelSizedSimple(StringTable.GetString(2548069), indent)
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(740)) = state.BuildLabelSizedSimple(StringTable.GetString(2529813), pos1)
            items(ConstantTable2.ConstantHashValue(1528)) = state.BuildLabelSizedSimple(StringTable.GetString(2543550), pos2 - ConstantTable2.ConstantHashValue(12))
            items(ConstantTable2.ConstantHashValue(1550)) = state.BuildLabelSizedSimple(StringTable.GetString(2549752), pos3)
            items(ConstantTable2.ConstantHashValue(1105)) = state.BuildLabelSizedSimple(StringTable.GetString(2548042), pos3)
            items(ConstantTable2.ConstantHashValue(416)) = state.BuildLabelSizedSimple(StringTable.GetString(2548042), pos3)
            items(ConstantTable2.ConstantHashValue(1370)) = state.BuildLabelSizedSimple(StringTable.GetString(2548042), pos3)
            items(ConstantTable2.ConstantHashValue(1850)) = state.BuildLabelSizedSimple(StringTable.GetString(2549627), pos4)
            state.CloseGroup()
        End If

        Dim groupNames(ConstantTable2.ConstantHashValue(31) - 1) As String
        groupNames(ConstantTable2.ConstantHashValue(0)) = ""
        groupNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2546641)
        groupNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2568436)
        groupNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2568491)
        groupNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2569117)
        groupNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2559134)
        groupNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2559288)
        groupNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2558303)
        groupNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2558289)
        groupNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2558291)
        groupNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2558293)
        groupNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2558295)

        If mode <= ConstantTable2.ConstantHashValue(12) Then
            unitText = StringTable.GetString(2558281)
        Else
            unitText = StringTable.GetString(2558416)
        End If

        If mode = ConstantTable2.ConstantHashValue(1) Then
            items(slotHeader) = state.BuildLabelWithCount(groupNames(ConstantTable2.ConstantHashValue(1)), startPos, ConstantTable2.ConstantHashValue(0))
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(221)) = state.BuildLabelWithCount(StringTable.GetString(2558281), startPos + firstSpan, ConstantTable2.ConstantHashValue(0))
            groupPrefix = StringTable.GetString(2546641)
        Else
            ' Builds the prefix the same way as BuildPanelA, but from this method's string
            ' entries, so names from the two builders differ even for the same mode.
            groupPrefix = StringTable.GetString(2558418) & groupNames(mode)
            toolTip = StringTable.GetString(2558765) & state.FormatTip(slotRange.ToString() & StringTable.GetString(2556941) & slotFirst.ToString() & StringTable.GetString(2556941) & slotSecond.ToString() & StringTable.GetString(2556941) & slotThird.ToString(), "") & StringTable.GetString(2557050)
            items(slotHeader) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2557181) & groupPrefix & StringTable.GetString(2557169) & groupNames(mode), unitText, ConstantTable2.ConstantHashValue(199), headerTop, toolTip, fourthSpan, startPos, firstSpan)
            state.OpenGroup()
        End If

        If mode = ConstantTable2.ConstantHashValue(1) Then
            rangeTop = rangeTopA
        Else
            rangeTop = rangeTopB
        End If

        ' For the ConstantHashValue(1) mode the range entry is skipped, and items(slotRange) keeps
        ' whatever the caller put there. The tooltip that lists slotRange is built only on the
        ' other branch, so it never names a range entry that was not built in this call.
        If mode <> ConstantTable2.ConstantHashValue(1) Then
            items(slotRange) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(674), Enums._RangeType), StringTable.GetString(2557181) & groupPrefix & StringTable.GetString(2557284), rangeCaption, ConstantTable2.ConstantHashValue(3927), rangeTop, "", thirdSpan, pos2, ConstantTable2.ConstantHashValue(1))
        End If

        items(slotFirst) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2557181) & groupPrefix & StringTable.GetString(2557270), StringTable.GetString(2558281), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3933), "", secondSpan, buttonPos, columns)
        items(slotSecond) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2557181) & groupPrefix & StringTable.GetString(2557362), StringTable.GetString(2557340), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(269), "", secondSpan, buttonPos, columns)
        ' Unlike BuildPanelA, the third button gets the fixed ConstantHashValue(3633) and (3934)
        ' arguments in place of ConstantHashValue(3932) and thirdTop. As a result, the caller's
        ' tops entry at ConstantHashValue(12) has no effect on it.
        items(slotThird) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2557181) & groupPrefix & StringTable.GetString(2557426), caption3, ConstantTable2.ConstantHashValue(3633), ConstantTable2.ConstantHashValue(3934), "", secondSpan, pos4, columns)
        state.CloseGroup()
    End Sub

    ''' <summary>
    ''' A variant that adds a button column to the left of the first and second buttons and stores
    ''' it in slotExtra. It uses different secondSpan and thirdSpan sources from the other two
    ''' builders. kind selects the range type: kinds 0, 1 and 2 are handled, and any other value
    ''' builds no range entry.
    ''' </summary>
    Private Sub BuildPanelC(kind As Integer, mode As Integer, tops() As Integer, captions() As String, slotFirst As Integer, slotSecond As Integer, slotHeader As Integer, slotRange As Integer, slotSpare As Integer, slotThird As Integer, slotExtra As Integer, ByRef items() As String, ByRef state As PanelLayoutHelper.PanelState)
        Dim headerTop As Integer = tops(ConstantTable2.ConstantHashValue(0))

        Dim rangeTopA As Integer = tops(ConstantTable2.ConstantHashValue(1))
        Dim rangeTopB As Integer = tops(ConstantTable2.ConstantHashValue(2))
        Dim thirdTop As Integer = tops(ConstantTable2.ConstantHashValue(12))
        Dim caption0 As String = captions(ConstantTable2.ConstantHashValue(0))
        Dim caption1 As String = captions(ConstantTable2.ConstantHashValue(1))
        Dim caption2 As String = captions(ConstantTable2.ConstantHashValue(2))
        Dim caption3 As String = captions(ConstantTable2.ConstantHashValue(12))
        Dim columns As Integer = ConstantTable2.ConstantHashValue(12)
        Dim firstSpan As Integer = ConstantTable2.ConstantHashValue(89)
        Dim secondSpan As Integer = ConstantTable2.ConstantHashValue(98)
        Dim thirdSpan As Integer = ConstantTable2.ConstantHashValue(1966)
        Dim fourthSpan As Integer = ConstantTable2.ConstantHashValue(206)
        Dim indent As Integer = ConstantTable2.ConstantHashValue(19)
        Dim startPos As Integer = indent
        Dim pos1 As Integer = startPos + firstSpan - ConstantTable2.ConstantHashValue(7)
        Dim pos2 As Integer = pos1 + fourthSpan + ConstantTable2.ConstantHashValue(4)
        Dim pos3 As Integer = pos2 + thirdSpan + ConstantTable2.ConstantHashValue(15)
        Dim buttonPos As Integer = pos3
        Dim pos4 As Integer = pos3 + secondSpan + ConstantTable2.ConstantHashValue(15)
        ' pos0 is taken from pos3 before the swap call and lies one secondSpan plus gap to its
        ' left. Substituting pos3 gives pos0 = pos2 + thirdSpan - secondSpan, because the two
        ' ConstantHashValue(15) gaps cancel.
        Dim pos0 As Integer = pos3 - secondSpan - ConstantTable2.ConstantHashValue(15)
        NumericHelpers.SwapIntValues(pos3, pos4)
        buttonPos = pos3

        Dim rangeCaption As String
        Dim unitText As String
        Dim groupPrefix As String
        Dim rangeTop As Integer
        Dim toolTip As String

        Select Case mode

            Case ConstantTable2.ConstantHashValue(1)
                rangeCaption = caption0

            Case ConstantTable2.ConstantHashValue(2)
                rangeCaption = caption1

            Case Else
                rangeCaption = caption2

        End Select

        If mode = ConstantTable2.ConstantHashValue(1) Then
            items(ConstantTable2.ConstantHashValue(316)) = state.BuildLabelSizedSimple("", indent)
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(177)) = state.BuildLabelSizedSimple(StringTable.GetString(2562950), pos1)
            items(ConstantTable2.ConstantHashValue(743)) = state.BuildLabelSizedSimple("", pos2 - ConstantTable2.ConstantHashValue(12))
            ' The heading rows gain a label at pos0 for the extra column. Here the first pos3
            ' heading has text, where the other builders leave it empty.
            items(ConstantTable2.ConstantHashValue(3173)) = state.BuildLabelSizedSimple(StringTable.GetString(2562646), pos0)
            items(ConstantTable2.ConstantHashValue(386)) = state.BuildLabelSizedSimple(StringTable.GetString(2562950), pos3)
            items(ConstantTable2.ConstantHashValue(360)) = state.BuildLabelSizedSimple(StringTable.GetString(2557852), pos3)
            items(ConstantTable2.ConstantHashValue(364)) = state.BuildLabelSizedSimple(StringTable.GetString(2557852), pos3)
            items(ConstantTable2.ConstantHashValue(2038)) = state.BuildLabelSizedSimple(StringTable.GetString(2557653), pos4)
            state.CloseGroup()
            items(ConstantTable2.ConstantHashValue(77)) = state.BuildLabelSizedSimple(StringTable.GetString(2563004), indent)
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(740)) = state.BuildLabelSizedSimple(StringTable.GetString(2555981), pos1)
            items(ConstantTable2.ConstantHashValue(1528)) = state.BuildLabelSizedSimple(StringTable.GetString(2562763), pos2 - ConstantTable2.ConstantHashValue(12))
            items(ConstantTable2.ConstantHashValue(148)) = state.BuildLabelSizedSimple(StringTable.GetString(2557554), pos0)
            items(ConstantTable2.ConstantHashValue(1550)) = state.BuildLabelSizedSimple(StringTable.GetString(2563042), pos3)
            items(ConstantTable2.ConstantHashValue(1105)) = state.BuildLabelSizedSimple(StringTable.GetString(2556171), pos3)
            items(ConstantTable2.ConstantHashValue(416)) = state.BuildLabelSizedSimple(StringTable.GetString(2556171), pos3)
            items(ConstantTable2.ConstantHashValue(1370)) = state.BuildLabelSizedSimple(StringTable.GetString(2556171), pos3)
            items(ConstantTable2.ConstantHashValue(1850)) = state.BuildLabelSizedSimple(StringTable.GetString(2557754), pos4)
            state.CloseGroup()
        End If

        Dim groupNames(ConstantTable2.ConstantHashValue(31) - 1) As String
        groupNames(ConstantTable2.ConstantHashValue(0)) = ""
        groupNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2563022)
        groupNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2586031)
        groupNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2586301)
        groupNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2586319)
        groupNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2584597)
        groupNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2584599)
        groupNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2584581)
        groupNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2575721)
        groupNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2575723)
        groupNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2575725)
        groupNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2600289)

        If mode <= ConstantTable2.ConstantHashValue(12) Then
            unitText = StringTable.GetString(2600291)
        Else
            unitText = StringTable.GetString(2600293)
        End If

        If mode = ConstantTable2.ConstantHashValue(1) Then
            items(slotHeader) = state.BuildLabelWithCount(groupNames(ConstantTable2.ConstantHashValue(1)), startPos, ConstantTable2.ConstantHashValue(0))
            state.OpenGroup()
            items(ConstantTable2.ConstantHashValue(221)) = state.BuildLabelWithCount(StringTable.GetString(2600291), startPos + firstSpan, ConstantTable2.ConstantHashValue(0))
            groupPrefix = StringTable.GetString(2563022)
        Else
            groupPrefix = StringTable.GetString(2600276) & groupNames(mode)
            ' The tooltip lists five slot indexes with slotExtra last, so any further column also
            ' has to be appended here for the tooltip to cover it.
            toolTip = StringTable.GetString(2600370) & state.FormatTip(slotRange.ToString() & StringTable.GetString(2600627) & slotFirst.ToString() & StringTable.GetString(2600627) & slotSecond.ToString() & StringTable.GetString(2600627) & slotThird.ToString() & StringTable.GetString(2600627) & slotExtra.ToString(), "") & StringTable.GetString(2600616)
            items(slotHeader) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600594) & groupNames(mode), unitText, ConstantTable2.ConstantHashValue(199), headerTop, toolTip, fourthSpan, startPos, firstSpan)
            state.OpenGroup()
        End If

        If mode = ConstantTable2.ConstantHashValue(1) Then
            rangeTop = rangeTopA
        Else
            rangeTop = rangeTopB
        End If

        ' As in BuildPanelB, no range entry is built for the ConstantHashValue(1) mode.
        If mode <> ConstantTable2.ConstantHashValue(1) Then

            ' Kinds 1 and 2 make identical calls with range type ConstantHashValue(106). Kind 0
            ' differs only in using ConstantHashValue(674). Any kind outside 0 to 2 matches no
            ' Case and leaves items(slotRange) untouched.
            Select Case kind

                Case 0
                    ' The width thirdSpan - secondSpan - ConstantHashValue(12) equals pos0 - pos2
                    ' - ConstantHashValue(12). A range starting at pos2 therefore ends
                    ' ConstantHashValue(12) short of the extra button at pos0, and changing
                    ' secondSpan moves both in step.
                    items(slotRange) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(674), Enums._RangeType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600698), rangeCaption, ConstantTable2.ConstantHashValue(3927), rangeTop, "", thirdSpan - secondSpan - ConstantTable2.ConstantHashValue(12), pos2, ConstantTable2.ConstantHashValue(1))

                Case 1
                    items(slotRange) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(106), Enums._RangeType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600698), rangeCaption, ConstantTable2.ConstantHashValue(3927), rangeTop, "", thirdSpan - secondSpan - ConstantTable2.ConstantHashValue(12), pos2, ConstantTable2.ConstantHashValue(1))

                Case 2
                    items(slotRange) = state.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(106), Enums._RangeType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600698), rangeCaption, ConstantTable2.ConstantHashValue(3927), rangeTop, "", thirdSpan - secondSpan - ConstantTable2.ConstantHashValue(12), pos2, ConstantTable2.ConstantHashValue(1))

            End Select

        End If

        ' The extra button is built before the other buttons, at pos0. It uses the same fixed
        ' ConstantHashValue(3633) and (3934) pair that BuildPanelB gives its third button.
        items(slotExtra) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600664), StringTable.GetString(2600645), ConstantTable2.ConstantHashValue(3633), ConstantTable2.ConstantHashValue(3934), "", secondSpan, pos0, columns)
        ' Here the first and second buttons take ConstantHashValue(3929) and (3931), where the
        ' other builders pass ConstantHashValue(3933) and (269).
        items(slotFirst) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600767), StringTable.GetString(2600291), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3929), "", secondSpan, buttonPos, columns)
        items(slotSecond) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600723), StringTable.GetString(2600827), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(3931), "", secondSpan, buttonPos, columns)
        ' As in BuildPanelA, the third button takes caption3 and thirdTop at pos4, so the caller's
        ' ConstantHashValue(12) entries apply in this builder too.
        items(slotThird) = state.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(2600623) & groupPrefix & StringTable.GetString(2600830), caption3, ConstantTable2.ConstantHashValue(3932), thirdTop, "", secondSpan, pos4, columns)
        ' Closes the one group opened on either header branch, after all four buttons and any
        ' range entry are built.
        state.CloseGroup()
    End Sub

End Module
