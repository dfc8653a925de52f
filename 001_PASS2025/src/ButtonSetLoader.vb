Partial Friend Module ButtonSetLoader

    ''' <summary>
    ''' Fills one slot of b per step for layout case a; any a other than 0 or
    ''' ConstantHashValue(1) leaves b unchanged. b must be long enough for every looked-up
    ''' index, or the write throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub FillRangeLabels(a As Integer, ByRef b As String(), ByRef d As PanelLayoutHelper.PanelState)
        ' Only this copy of a is tested, so the loops below never depend on the caller's
        ' argument after entry.
        Dim e As Integer = a
        If e = 0 Then
            ' This caption is written before the loop, so it is set even though the loop picks
            ' the order of the other slots.
            b(ConstantTable2.ConstantHashValue(23)) = d.FormatPlain(StringTable.GetText(1523914))
            ' f selects which slot the next pass writes, and i controls when that choice is
            ' read; both start from lookups, so the order of the writes comes from those
            ' tables.
            Dim f As Integer = Support.ValueSource.SeedKey(80)
            Dim i As Integer = 25
            ' This loop has no exit condition; it ends only through the Return in the -171
            ' branch.
            Do
                i = i Xor ConstantTable2.ConstantHashValue(49)
                ' i is XORed on every pass, including right after being assigned, so the value
                ' set in one branch is never the value matched on the next pass.
                Select Case i
                    Case 176
                        ' Each branch below writes one slot and then moves f and i to the next
                        ' step.
                        Select Case f
                            Case -174
                                b(ConstantTable2.ConstantHashValue(7)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType),
                                    StringTable.GetText(1523904), StringTable.GetText(1528001),
                                    ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                                f = -2
                                f = f Xor ConstantTable2.ConstantHashValue(49)
                                i = ConstantTable2.ConstantHashValue(458)
                            Case -173
                                b(ConstantTable2.ConstantHashValue(12)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType),
                                    StringTable.GetText(1528401), StringTable.GetText(1528496),
                                    ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                                f = SampleSizeCalculator2.SelectConstant(78)
                                f = f Xor ConstantTable2.ConstantHashValue(49)
                                i = ConstantTable2.ConstantHashValue(458)
                            Case -172
                                b(ConstantTable2.ConstantHashValue(9)) = d.FormatPlain(StringTable.GetText(1551698))
                                f = -8
                                f = f Xor ConstantTable2.ConstantHashValue(49)
                                i = ConstantTable2.ConstantHashValue(458)
                            Case -171
                                ' The only way out of this branch; the slots written before it
                                ' are the whole result for case 0.
                                Return
                            ' An unmatched f sends i to a fixed value and tries again without
                            ' writing anything.
                            Case Else
                                i = 26
                        End Select
                    Case 177
                        ' Resets f and i to the same values they started with, so the sequence
                        ' begins again.
                        f = Support.ValueSource.SeedKey(80)
                        i = 25
                    Case 178
                        ' An extra XOR of f by the same constant; because XOR is its own
                        ' inverse, two such passes leave f unchanged.
                        f = f Xor ConstantTable2.ConstantHashValue(49)
                        i = ConstantTable2.ConstantHashValue(458)
                    ' Any other i is pushed back to the value that leads to the f dispatch.
                    Case Else
                        i = ConstantTable2.ConstantHashValue(458)
                End Select
            Loop
        ElseIf e = ConstantTable2.ConstantHashValue(1) Then
            ' Same caption and slot as the first write of case 0; both cases fill slots 23, 7,
            ' 12 and 9.
            b(ConstantTable2.ConstantHashValue(23)) = d.FormatPlain(StringTable.GetText(1523914))
            Dim h As Integer = ConstantTable2.ConstantHashValue(12)
            ' This loop ends only through the Return at 174; any other h restarts from the
            ' initial lookup.
            Do
                h = h Xor ConstantTable2.ConstantHashValue(53)
                Select Case h
                    Case 171
                        ' Differs from case 0's slot-7 button only in its second text.
                        b(ConstantTable2.ConstantHashValue(7)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), Enums._RangeType),
                            StringTable.GetText(1523904), StringTable.GetText(1551765),
                            ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                        h = 0
                    Case 172
                        b(ConstantTable2.ConstantHashValue(12)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), Enums._RangeType),
                            StringTable.GetText(1528401), StringTable.GetText(1528496),
                            ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                        h = 5
                    Case 173
                        b(ConstantTable2.ConstantHashValue(9)) = d.FormatPlain(StringTable.GetText(1551698))
                        h = ConstantTable2.ConstantHashValue(2)
                    Case 174
                        ' Reaching here means all three buttons have been written.
                        Return
                    Case Else
                        h = ConstantTable2.ConstantHashValue(12)
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Each listed case writes the same two slots, 22 and 2. Cases 8 to 15, and any value above
    ''' 18 or below 0, leave b unchanged.
    ''' </summary>
    Public Sub FillButtonLabels(a As Integer, ByRef b As String(), ByRef d As PanelLayoutHelper.PanelState)
        Dim e As Integer = a
        Select Case e
            Case 0
                ' Every case uses this same caption in slot 22; only the slot-2 button
                ' differs.
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                ' An empty fifth text argument goes with cases 0, 3 to 7 and 16. Cases 1, 2,
                ' 17 and 18 pass a looked-up text there instead.
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3518), ConstantTable2.ConstantHashValue(3748), "", ConstantTable2.ConstantHashValue(191))
            ' Cases 1 and 2 differ only in the fourth numeric argument.
            Case 1
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1543914), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3749), StringTable.GetText(1543953), ConstantTable2.ConstantHashValue(218))
            Case 2
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1543914), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3750), StringTable.GetText(1543953), ConstantTable2.ConstantHashValue(218))
            Case 3
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3525), ConstantTable2.ConstantHashValue(3751), "", ConstantTable2.ConstantHashValue(191))
            Case 4
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3149), ConstantTable2.ConstantHashValue(3752), "", ConstantTable2.ConstantHashValue(708))
            Case 5
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3753), ConstantTable2.ConstantHashValue(3754), "", ConstantTable2.ConstantHashValue(708))
            Case 6
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3113), ConstantTable2.ConstantHashValue(3755), "", ConstantTable2.ConstantHashValue(191))
            Case 7
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3525), ConstantTable2.ConstantHashValue(3756), "", ConstantTable2.ConstantHashValue(191))
            ' The only case that passes ConstantHashValue(2) instead of ConstantHashValue(0)
            ' as the first numeric argument.
            Case 16
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1550232), ConstantTable2.ConstantHashValue(2),
                    ConstantTable2.ConstantHashValue(3632), ConstantTable2.ConstantHashValue(3757), "", ConstantTable2.ConstantHashValue(191))
            ' Matches case 1 except for the fifth text argument; case 18 matches case 2 the
            ' same way.
            Case 17
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1543914), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3749), StringTable.GetText(1542487), ConstantTable2.ConstantHashValue(218))
            Case 18
                b(ConstantTable2.ConstantHashValue(22)) = d.FormatPlain(StringTable.GetText(1551162))
                b(ConstantTable2.ConstantHashValue(2)) = d.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType),
                    StringTable.GetText(1543914), ConstantTable2.ConstantHashValue(0),
                    ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3758), StringTable.GetText(1542487), ConstantTable2.ConstantHashValue(218))
        End Select
    End Sub

    ''' <summary>
    ''' Writes two labels for case 0 or ConstantHashValue(1). The cases differ only in caption
    ''' ids; the slots and numeric arguments are the same.
    ''' </summary>
    Public Sub FillSummaryFields(a As Integer, ByRef b As String(), ByRef d As PanelLayoutHelper.PanelState)
        Dim e As Integer = a
        If e = 0 Then
            b(ConstantTable2.ConstantHashValue(204)) = d.BuildLabelText(StringTable.GetText(1541937), ConstantTable2.ConstantHashValue(155),
                ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
            b(ConstantTable2.ConstantHashValue(821)) = d.BuildLabelText(StringTable.GetText(1542036), ConstantTable2.ConstantHashValue(155),
                ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
        ElseIf e = ConstantTable2.ConstantHashValue(1) Then
            b(ConstantTable2.ConstantHashValue(204)) = d.BuildLabelText(StringTable.GetText(1540197), ConstantTable2.ConstantHashValue(155),
                ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
            b(ConstantTable2.ConstantHashValue(821)) = d.BuildLabelText(StringTable.GetText(1540302), ConstantTable2.ConstantHashValue(155),
                ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
        End If
    End Sub

    ''' <summary>
    ''' Only case 0 writes anything. Three slots (24, 10 and 25) are filled in an order set by
    ''' the lookups.
    ''' </summary>
    Public Sub FillStatusRanges(a As Integer, ByRef b As String(), ByRef d As PanelLayoutHelper.PanelState)
        Dim e As Integer = a
        If e = 0 Then
            Dim f As Integer = ConstantTable2.ConstantHashValue(30)
            ' Because 0 Xor x is x, h starts equal to ConstantHashValue(636).
            Dim h As Integer = 0
            h = h Xor ConstantTable2.ConstantHashValue(636)
            Dim i As Integer = Support.ValueSource.SeedKey(88)
            ' The exit is the Return after slot 25 is written, so the loop ends only once f
            ' reaches 175.
            Do
                i = i Xor ConstantTable2.ConstantHashValue(62)
                Select Case i
                    Case -184
                        h = ConstantTable2.ConstantHashValue(9)
                        i = -8
                    Case -183
                        Select Case h
                            ' Resets f, h and i to their starting values, so the sequence
                            ' restarts without writing anything.
                            Case 174
                                f = ConstantTable2.ConstantHashValue(30)
                                h = 0
                                h = h Xor ConstantTable2.ConstantHashValue(636)
                                i = Support.ValueSource.SeedKey(88)
                            Case 175
                                ' f selects the slot to write; h and i only route control back
                                ' to this dispatch.
                                Select Case f
                                    Case 173
                                        b(ConstantTable2.ConstantHashValue(24)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType),
                                            StringTable.GetText(1544949), StringTable.GetText(1544998),
                                            ConstantTable2.ConstantHashValue(2360), ConstantTable2.ConstantHashValue(1821))
                                        f = 29
                                        f = f Xor ConstantTable2.ConstantHashValue(62)
                                        h = ConstantTable2.ConstantHashValue(9)
                                        i = -8
                                    Case 174
                                        b(ConstantTable2.ConstantHashValue(10)) = d.FormatRaw(StringTable.GetText(1544965))
                                        f = 31
                                        f = f Xor ConstantTable2.ConstantHashValue(62)
                                        h = ConstantTable2.ConstantHashValue(9)
                                        i = -8
                                    Case 175
                                        b(ConstantTable2.ConstantHashValue(25)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(248), Enums._RangeType),
                                            StringTable.GetText(1566232), StringTable.GetText(1566321),
                                            ConstantTable2.ConstantHashValue(2361), ConstantTable2.ConstantHashValue(1823))
                                        ' Slot 25 is written last on this path, and leaving
                                        ' here ends the method.
                                        Return
                                    ' An unmatched f rebuilds h from 30 and takes a fresh key
                                    ' for i, then tries again.
                                    Case Else
                                        h = 30
                                        h = h Xor ConstantTable2.ConstantHashValue(636)
                                        i = Support.ValueSource.SeedKey(88)
                                End Select
                            Case 176
                                ' Moves f one step without writing a slot.
                                f = f Xor ConstantTable2.ConstantHashValue(62)
                                h = ConstantTable2.ConstantHashValue(9)
                                i = -8
                            Case Else
                                ' Any other h is sent to a fixed i and goes round again.
                                i = -6
                        End Select
                    Case -182
                        h = h Xor ConstantTable2.ConstantHashValue(636)
                        i = Support.ValueSource.SeedKey(88)
                    Case Else
                        i = Support.ValueSource.SeedKey(88)
                End Select
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Fills the entry slots for layout cases 0 to 4. Any other value leaves b unchanged. Slot
    ''' 36 is always written first.
    ''' </summary>
    Public Sub FillDialogEntries(a As Integer, ByRef b As String(), ByRef d As PanelLayoutHelper.PanelState)
        Dim e As Integer = a
        Select Case e
            Case 0
                ' Case 0 uses a different slot-36 caption from cases 1 to 4, which share one.
                b(ConstantTable2.ConstantHashValue(36)) = d.FormatPlain(StringTable.GetText(1566302))
                Dim h As Integer = TrialBoundsThree.GetCaseValue(97)
                ' This loop ends only through the Return at -172; any unmatched h restarts
                ' from GetCaseValue(97).
                Do
                    h = h Xor ConstantTable2.ConstantHashValue(61)
                    Select Case h
                        Case -180
                            b(ConstantTable2.ConstantHashValue(37)) = d.FormatRaw(StringTable.GetText(1564948))
                            h = -31
                        Case -179
                            b(ConstantTable2.ConstantHashValue(39)) = d.FormatRaw(StringTable.GetText(1565051))
                            h = -30
                        Case -178
                            ' The indexed builder takes an extra text and a trailing
                            ' ConstantHashValue(0) beyond the plain range button.
                            b(ConstantTable2.ConstantHashValue(80)) = d.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), Enums._RangeType),
                                StringTable.GetText(1585090), StringTable.GetText(1583265),
                                ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416),
                                StringTable.GetText(1583354), ConstantTable2.ConstantHashValue(0))
                            h = SampleSizeCalculator2.SelectConstant(81)
                        Case -177
                            b(ConstantTable2.ConstantHashValue(15)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType),
                                StringTable.GetText(1583398), StringTable.GetText(1582413),
                                ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                            h = -4
                        Case -176
                            b(ConstantTable2.ConstantHashValue(644)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType),
                                StringTable.GetText(1582584), StringTable.GetText(1582563),
                                ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(61))
                            h = -2
                        Case -175
                            b(ConstantTable2.ConstantHashValue(190)) = d.FormatRaw(StringTable.GetText(1582902))
                            h = -29
                        Case -174
                            b(ConstantTable2.ConstantHashValue(107)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), Enums._RangeType),
                                StringTable.GetText(1581514), StringTable.GetText(1581593),
                                ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3759))
                            h = -27
                        Case -173
                            b(ConstantTable2.ConstantHashValue(236)) = d.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), Enums._RangeType),
                                StringTable.GetText(1581588), StringTable.GetText(1581695),
                                ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(1370),
                                StringTable.GetText(1581667), ConstantTable2.ConstantHashValue(0))
                            h = -1
                        Case -172
                            ' Reaching here means slots 37, 39, 80, 15, 644, 190, 107 and 236
                            ' have been written.
                            Return
                        Case Else
                            h = TrialBoundsThree.GetCaseValue(97)
                    End Select
                Loop
            Case 1
                b(ConstantTable2.ConstantHashValue(36)) = d.FormatPlain(StringTable.GetText(1587763))
                Dim i As Integer = ConstantTable2.ConstantHashValue(120)
                ' This loop ends only through the Return at 186, after slots 80, 40, 644 and
                ' 15.
                Do
                    i = i Xor ConstantTable2.ConstantHashValue(53)
                    Select Case i
                        Case 182
                            b(ConstantTable2.ConstantHashValue(80)) = d.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(86), Enums._RangeType),
                                StringTable.GetText(1573770), StringTable.GetText(1573860),
                                ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(3762),
                                StringTable.GetText(1573863), ConstantTable2.ConstantHashValue(0))
                            i = 20
                        Case 183
                            b(ConstantTable2.ConstantHashValue(40)) = d.FormatPlain(StringTable.GetText(1580066))
                            i = ConstantTable2.ConstantHashValue(86)
                        Case 184
                            b(ConstantTable2.ConstantHashValue(644)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), Enums._RangeType),
                                StringTable.GetText(1580063), StringTable.GetText(1580155),
                                ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3760))
                            i = 25
                        Case 185
                            b(ConstantTable2.ConstantHashValue(15)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), Enums._RangeType),
                                StringTable.GetText(1580141), StringTable.GetText(1599735),
                                ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3761))
                            i = 24
                        Case 186
                            Return
                        Case Else
                            i = ConstantTable2.ConstantHashValue(120)
                    End Select
                Loop
            ' Writes the same four slots as case 1, but in straight-line order, using a
            ' different first text and last value for slot 15.
            Case 2
                b(ConstantTable2.ConstantHashValue(36)) = d.FormatPlain(StringTable.GetText(1587763))
                b(ConstantTable2.ConstantHashValue(644)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), Enums._RangeType),
                    StringTable.GetText(1580063), StringTable.GetText(1580155),
                    ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3760))
                b(ConstantTable2.ConstantHashValue(40)) = d.FormatPlain(StringTable.GetText(1580066))
                b(ConstantTable2.ConstantHashValue(15)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), Enums._RangeType),
                    StringTable.GetText(1598477), StringTable.GetText(1599735),
                    ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3763))
            ' The same as case 2 except for the second text and the last value of the slot-15
            ' button.
            Case 3
                b(ConstantTable2.ConstantHashValue(36)) = d.FormatPlain(StringTable.GetText(1587763))
                b(ConstantTable2.ConstantHashValue(644)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), Enums._RangeType),
                    StringTable.GetText(1580063), StringTable.GetText(1580155),
                    ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3760))
                b(ConstantTable2.ConstantHashValue(40)) = d.FormatPlain(StringTable.GetText(1580066))
                b(ConstantTable2.ConstantHashValue(15)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), Enums._RangeType),
                    StringTable.GetText(1598477), StringTable.GetText(1598542),
                    ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3764))
            ' Case 4 fills the case 0 slots plus 248 and 40, using case-specific texts for
            ' several of them.
            Case 4
                b(ConstantTable2.ConstantHashValue(36)) = d.FormatPlain(StringTable.GetText(1587763))
                Dim f As Integer = ConstantTable2.ConstantHashValue(25)
                ' This loop ends only through the Return at 190. An unmatched f restarts from
                ' ConstantHashValue(25).
                Do
                    f = f Xor ConstantTable2.ConstantHashValue(61)
                    Select Case f
                        Case 180
                            b(ConstantTable2.ConstantHashValue(37)) = d.FormatRaw(StringTable.GetText(1592094))
                            f = 7
                        Case 181
                            b(ConstantTable2.ConstantHashValue(236)) = d.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(386), Enums._RangeType),
                                StringTable.GetText(1592064), StringTable.GetText(1581695),
                                ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(3767),
                                StringTable.GetText(1581667), ConstantTable2.ConstantHashValue(0))
                            f = 12
                        Case 182
                            b(ConstantTable2.ConstantHashValue(248)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType),
                                StringTable.GetText(1592210), StringTable.GetText(1580155),
                                ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3766))
                            f = 8
                        Case 183
                            b(ConstantTable2.ConstantHashValue(107)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), Enums._RangeType),
                                StringTable.GetText(1581514), StringTable.GetText(1581593),
                                ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(3759))
                            f = 15
                        Case 184
                            b(ConstantTable2.ConstantHashValue(644)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), Enums._RangeType),
                                StringTable.GetText(1592280), StringTable.GetText(1580155),
                                ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(3765))
                            f = 13
                        Case 185
                            ' The type and the last value match case 0's slot-15 button, but
                            ' the second text is different.
                            b(ConstantTable2.ConstantHashValue(15)) = d.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), Enums._RangeType),
                                StringTable.GetText(1583398), StringTable.GetText(1580155),
                                ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(62))
                            f = 10
                        Case 186
                            b(ConstantTable2.ConstantHashValue(190)) = d.FormatRaw(StringTable.GetText(1582902))
                            f = 6
                        Case 187
                            b(ConstantTable2.ConstantHashValue(39)) = d.FormatRaw(StringTable.GetText(1592271))
                            f = 4
                        Case 188
                            b(ConstantTable2.ConstantHashValue(40)) = d.FormatPlain(StringTable.GetText(1592263))
                            f = 5
                        Case 189
                            b(ConstantTable2.ConstantHashValue(80)) = d.BuildRangeButtonIndexed(CType(ConstantTable2.ConstantHashValue(743), Enums._RangeType),
                                StringTable.GetText(1585090), StringTable.GetText(1583265),
                                ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(416),
                                StringTable.GetText(1583354), ConstantTable2.ConstantHashValue(0))
                            f = ConstantTable2.ConstantHashValue(3)
                        Case 190
                            ' Reaching here means all eleven slots of case 4 have been
                            ' written.
                            Return
                        Case Else
                            f = ConstantTable2.ConstantHashValue(25)
                    End Select
                Loop
        End Select
    End Sub

    ''' <summary>
    ''' Only case 0 writes the footer. This is the one caller of BuildRangeButtonText, which
    ''' takes three more values after the text.
    ''' </summary>
    Public Sub FillFooterField(a As Integer, ByRef b As String(), ByRef d As PanelLayoutHelper.PanelState)
        Dim e As Integer = a
        If e = 0 Then
            b(ConstantTable2.ConstantHashValue(26)) = d.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), Enums._RangeType),
                StringTable.GetText(1595799), StringTable.GetText(1595894),
                ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3768), "",
                ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        End If
    End Sub

End Module
