' Builds the control list for one report sheet and returns it through the caller's String array
' Lbl, together with the form title and the slot count. BuildReportLayout subtracts
' ConstantHashValue(157) from Sheet and picks one of ten layouts; each one sizes Lbl and then
' fills its slots, in a fixed order, with values returned by the PanelState methods on Pass. Every
' layout runs the same phases: page setup, input fields and range buttons, heading labels, titles,
' the panel layout call, footers and a final block of buttons. Three layouts also build repeated
' grid rows through BuildGridRowA, BuildGridRowB or BuildGridRowC, which derive slot numbers from
' the row number.
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable
Imports PASS_2025.Enums

''' <summary>
''' Holds one public entry point and three private row builders. The module declares no fields, so
''' all state a layout touches lives in the Lbl array and the PanelState the caller passes in.
''' </summary>
Module ReportLayoutBuilder
    ''' <summary>
    ''' FormTitle, BtnCount and Lbl are outputs. Each handled case overwrites all three, and ReDim
    ''' without Preserve discards whatever Lbl held, so every slot is Nothing until a case assigns
    ''' it. When Sheet minus ConstantHashValue(157) matches none of the ten cases, no branch runs:
    ''' all three ByRef outputs keep the caller's values and no error is raised. Because Pass is
    ''' ByRef, if PanelState is a structure the calls made through Pass act on the caller's copy
    ''' rather than on a local one.
    ''' </summary>
    Public Sub BuildReportLayout(ByRef Sheet As Integer, ByRef FormTitle As String, ByRef BtnCount As Integer, ByRef Lbl() As String, ByRef Pass As PanelLayoutHelper.PanelState)
        ' Starts as Nothing. Only case 4 reads it, passing it to PanelLayoutHelper.LayoutPanelC;
        ' no other branch touches it and no line here assigns it.
        Dim metrics As PanelLayoutHelper.StyleMetrics = Nothing
        ' The subtraction is Integer arithmetic. Under the default overflow checking, a Sheet
        ' value near Integer.MinValue or Integer.MaxValue can raise OverflowException before any
        ' case is chosen. Example: a Sheet equal to ConstantHashValue(157) + 3 selects case 3, and
        ' one equal to ConstantHashValue(157) - 1 selects nothing.
        Select Case Sheet - ConstantHashValue(157)
            ' Case 0 and case 1 share most of their sequence. Case 1 swaps in other buttons after
            ' the GetString(63055) heading and splits its titles and footers into two runs each.
            Case 0
                ' Every case assigns this same GetString(12105) text, so the title itself never
                ' differs between layouts.
                FormTitle = GetString(12105)
                ' BtnCount is both the reported count and the array's upper bound. ReDim
                ' Lbl(BtnCount) creates indices 0 through BtnCount, which is one more slot than
                ' the value. Every Lbl index used below must fall in that range, or the assignment
                ' throws IndexOutOfRangeException.
                BtnCount = ConstantHashValue(158)
                ReDim Lbl(BtnCount)
                ' Page setup comes before the first Lbl assignment in every case: SetupPage here,
                ' and SetPageVisibility in cases 3, 6 and 9. The second argument,
                ' ConstantHashValue(160), is the same in all ten cases.
                Pass.SetupPage(ConstantHashValue(159), ConstantHashValue(160), ConstantHashValue(161), True)
                ' Slot ConstantHashValue(1) gets the FormatCellRange result in every case. The
                ' LookupText call in its argument list is evaluated before FormatCellRange itself
                ' runs, so the lookup always happens first.
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(162), ConstantHashValue(163), Pass.LookupText(GetString(6711), ""), ConstantHashValue(158))
                ' The two text boxes share every argument except the caption and the third number,
                ' ConstantHashValue(161) against ConstantHashValue(68). Cases 1, 2, 3, 6, 7, 8 and
                ' 9 repeat the pair with the same third numbers. Cases 4 and 5 build no text
                ' boxes.
                Lbl(ConstantHashValue(164)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(166)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(40)) = Pass.FormatPlain(GetString(57643))
                ' Both typed buttons use button type ConstantHashValue(1) through
                ' BuildTypedButtonHeight. This first one passes an empty hint string, and the next
                ' one passes GetString(57883) in the same position.
                Lbl(ConstantHashValue(6)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57717), ConstantHashValue(0), ConstantHashValue(167), ConstantHashValue(168), "", ConstantHashValue(169))
                Lbl(ConstantHashValue(170)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57757), ConstantHashValue(0), ConstantHashValue(171), ConstantHashValue(172), GetString(57883), ConstantHashValue(173))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(35)) = Pass.FormatPlain(GetString(33473))
                ' Every case builds these two range buttons over GetString(539) and GetString(81),
                ' with range types ConstantHashValue(3) and ConstantHashValue(4). The same two
                ' texts come back later in every case as titles, as footers and as buttons.
                Lbl(ConstantHashValue(25)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(36)) = Pass.FormatPlain(GetString(33646))
                ' CType from Integer to an enum accepts any underlying value. Nothing here checks
                ' that ConstantHashValue(177) names a defined _RangeType member, and the same
                ' holds for every other enum cast in this module.
                Lbl(ConstantHashValue(2)) = Pass.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(33742), GetString(39625), ConstantHashValue(178), ConstantHashValue(179))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(180), _RangeType), GetString(10649), GetString(10745), ConstantHashValue(181), ConstantHashValue(182))
                Lbl(ConstantHashValue(18)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(15120), ConstantHashValue(0), ConstantHashValue(183), ConstantHashValue(184), GetString(1799), ConstantHashValue(115))
                ' These three range buttons share range type ConstantHashValue(111) and hint
                ' GetString(10506), and differ in caption and in the last number. The second and
                ' third also share ConstantHashValue(187) as their fourth argument.
                Lbl(ConstantHashValue(26)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(1907), GetString(10506), ConstantHashValue(185), ConstantHashValue(186))
                Lbl(ConstantHashValue(9)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(1866), GetString(10506), ConstantHashValue(187), ConstantHashValue(188))
                Lbl(ConstantHashValue(112)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(1935), GetString(10506), ConstantHashValue(187), ConstantHashValue(189))
                Lbl(ConstantHashValue(190)) = Pass.FormatPlain(GetString(63055))
                ' The tool button takes only a cast _ToolButton value. Case 2 builds the same call
                ' with ConstantHashValue(8), and case 3 builds it with ConstantHashValue(12).
                Lbl(ConstantHashValue(191)) = Pass.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                Lbl(ConstantHashValue(17)) = Pass.BuildRangeButton(CType(ConstantHashValue(12), _RangeType), GetString(63191), GetString(63416), ConstantHashValue(192), ConstantHashValue(193))
                Lbl(ConstantHashValue(4)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(61541), GetString(63416), ConstantHashValue(194), ConstantHashValue(195))
                Lbl(ConstantHashValue(107)) = Pass.FormatRaw(GetString(61738))
                ' From here on, the range buttons pair with label rows. Each button's caption text
                ' is repeated as a plain label just after it, and that label is followed by a
                ' sized label inside its own BeginRow/EndRow pair.
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(10301), GetString(10257), ConstantHashValue(187), ConstantHashValue(196))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(10261), GetString(10506), ConstantHashValue(187), ConstantHashValue(197))
                ' The plain label repeats GetString(10261), the caption of the range button just
                ' built. The sized label after it is the only call inside the following
                ' BeginRow/EndRow pair.
                Lbl(ConstantHashValue(198)) = Pass.BuildLabelPlain(GetString(10261))
                Pass.BeginRow()
                ' The height argument is read from Pass after BeginRow has run: CurrentTop plus
                ' RowSpacing minus ConstantHashValue(12). Example: with CurrentTop at T and
                ' RowSpacing at S, the call receives T + S - ConstantHashValue(12). If this call
                ' is moved outside the pair, CurrentTop is read at a different point in the call
                ' sequence.
                Lbl(ConstantHashValue(199)) = Pass.BuildLabelWithHeight(GetString(10601), Pass.CurrentTop + Pass.RowSpacing - ConstantHashValue(12))
                Pass.EndRow()
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(32755), GetString(10506), ConstantHashValue(187), ConstantHashValue(200))
                Lbl(ConstantHashValue(19)) = Pass.FormatRaw(GetString(29297))
                Lbl(ConstantHashValue(20)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(29347), GetString(10506), ConstantHashValue(187), ConstantHashValue(201))
                Lbl(ConstantHashValue(22)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(29317), GetString(29523), ConstantHashValue(187), ConstantHashValue(202))
                ' This is the same label-then-row pattern as above, this time with
                ' GetString(29317) as the plain label and GetString(54421) as the sized label.
                Lbl(ConstantHashValue(203)) = Pass.BuildLabelPlain(GetString(29317))
                Pass.BeginRow()
                Lbl(ConstantHashValue(204)) = Pass.BuildLabelWithHeight(GetString(54421), Pass.CurrentTop + Pass.RowSpacing - ConstantHashValue(12))
                Pass.EndRow()
                Lbl(ConstantHashValue(23)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(54716), GetString(29523), ConstantHashValue(187), ConstantHashValue(205))
                ' The first SetLocalHeads call in every case has ConstantHashValue(206) as its
                ' second argument. The first argument is ConstantHashValue(146) in cases 0 and 1,
                ' ConstantHashValue(206) in case 4 and ConstantHashValue(303) in all other cases.
                Pass.SetLocalHeads(ConstantHashValue(146), ConstantHashValue(206))
                Lbl(ConstantHashValue(28)) = Pass.FormatPlain(GetString(55666))
                ' This call, with GetString(56103), ConstantHashValue(1) and
                ' ConstantHashValue(207), appears unchanged in every case and always goes into
                ' slot ConstantHashValue(3).
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                ' BuildLabelForIndex receives the same index, ConstantHashValue(16), under which
                ' the separator is stored just below. Every case keeps this pairing, and case 4
                ' uses ConstantHashValue(109) for both, so changing one index without the other
                ' breaks the match.
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                ' The separator is the only call inside this BeginRow/EndRow pair, in every case.
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                ' Label A, label C, the default format, label B and heading C follow in this fixed
                ' order in every case. Only the slots they go into differ between cases.
                Lbl(ConstantHashValue(208)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(209)) = Pass.BuildLabelC()
                ' FormatDefault's result goes into the array's top slot. ConstantHashValue(158) is
                ' the value BtnCount received in this case, and every case stores FormatDefault
                ' under its own BtnCount value. If the count changes, this index has to change
                ' with it.
                Lbl(ConstantHashValue(158)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(105)) = Pass.TextHeadingC()
                ' Here and in case 1, SavePage runs before SetMargins. Cases 2, 3 and 5 through 9
                ' call SetMargins first and SavePage after, and case 4 calls neither before its
                ' titles. The title block below is built under the margins set just before it.
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                ' Each title passes the same trailing arguments: ConstantHashValue(15),
                ' ConstantHashValue(210), ConstantHashValue(211) and three ConstantHashValue(0)
                ' values. Only the text and the slot differ. The footers later in this case use
                ' the same nine texts in the same order, with ConstantHashValue(219) in place of
                ' ConstantHashValue(211).
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(120)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(212)) = Pass.MakeTitle(GetString(197), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(98)) = Pass.MakeTitle(GetString(312), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(308), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(147)) = Pass.MakeTitle(GetString(275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(338), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(213)) = Pass.MakeTitle(GetString(342), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(214)) = Pass.MakeTitle(GetString(332), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' In every case, GetString(62748) is formatted directly before slot
                ' ConstantHashValue(48) is built and the panel layout runs.
                Lbl(ConstantHashValue(215)) = Pass.FormatPlain(GetString(62748))
                ' In every case, slot ConstantHashValue(48) holds the last button built before the
                ' panel layout. Cases 0 and 1 build it with BuildSpacedButtonSimple and an empty
                ' third argument; all other cases use BuildFullButtonHeight.
                Lbl(ConstantHashValue(48)) = Pass.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(62838), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Arrays are reference types, so LayoutPanel works on the same Lbl object and can
                ' read every slot filled so far. Slots assigned after this call, such as the
                ' heading, the footers and the buttons below, are still Nothing at this point.
                ' Every panel layout call, including LayoutPanelC in case 4, ends with
                ' ConstantHashValue(85).
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(217), Lbl, Pass, ConstantHashValue(85))
                ' The second SetLocalHeads call, made after the panel layout, passes
                ' ConstantHashValue(85) as its second argument in cases 0, 1, 2, 5, 6, 7, 8 and 9.
                ' Case 3 passes ConstantHashValue(206), and case 4 makes no second call.
                Pass.SetLocalHeads(ConstantHashValue(218), ConstantHashValue(85))
                ' TextHeadingE fills slot ConstantHashValue(64) in all ten cases, always right
                ' after the panel layout and the SetLocalHeads that follows it.
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                ' A second SavePage and SetMargins pair comes before the footers. It repeats the
                ' margin arguments used for the titles, so the footers start from the same
                ' margins.
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(21)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(47)) = Pass.MakeFooter(GetString(197), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(45)) = Pass.MakeFooter(GetString(312), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeFooter(GetString(308), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(108)) = Pass.MakeFooter(GetString(338), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(220)) = Pass.MakeFooter(GetString(342), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(221)) = Pass.MakeFooter(GetString(332), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Every case except case 4 formats GetString(476) just ahead of its final button
                ' block; case 4 formats GetString(111980) there instead.
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                Pass.SavePage()
                ' The button block's second margin is ConstantHashValue(149) in cases 0 and 1.
                ' Cases 2, 3 and 5 through 9 use ConstantHashValue(309) for the same step, and
                ' case 4 uses its buttonMargin local.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(149))
                ' Every button in this block is a BuildButtonBasic call with type
                ' ConstantHashValue(7) and last argument ConstantHashValue(223). Each call pairs a
                ' caption with a hint text and a distinct fourth number.
                Lbl(ConstantHashValue(51)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(55469), ConstantHashValue(222), ConstantHashValue(223))
                Lbl(ConstantHashValue(117)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(224), ConstantHashValue(223))
                Lbl(ConstantHashValue(11)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(225), ConstantHashValue(223))
                Lbl(ConstantHashValue(55)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(197), GetString(62956), ConstantHashValue(226), ConstantHashValue(223))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62932), GetString(62935), ConstantHashValue(227), ConstantHashValue(223))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(63038), GetString(63018), ConstantHashValue(228), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62985), GetString(62981), ConstantHashValue(229), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(63096), GetString(63100), ConstantHashValue(230), ConstantHashValue(223))
                ' RestorePage followed by LayoutColumns splits the button block. The buttons above
                ' are built before the column change and the ones below after it, so a button
                ' moved across this pair is built under the other state. The last LayoutColumns
                ' argument, ConstantHashValue(149), matches the margin set for this block.
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(160), ConstantHashValue(147), ConstantHashValue(149))
                ' Slot ConstantHashValue(85) gets the GetString(275) button here, after the column
                ' change. Case 1 puts a different button in this slot, before its column change.
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(275), GetString(6607), ConstantHashValue(231), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(338), GetString(6594), ConstantHashValue(232), ConstantHashValue(223))
                Lbl(ConstantHashValue(233)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(6713), GetString(6707), ConstantHashValue(234), ConstantHashValue(223))
                Lbl(ConstantHashValue(116)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(17786), GetString(17768), ConstantHashValue(235), ConstantHashValue(223))
                Lbl(ConstantHashValue(236)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(45256), GetString(45372), ConstantHashValue(237), ConstantHashValue(223))
                Lbl(ConstantHashValue(238)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(45360), GetString(45365), ConstantHashValue(239), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(33244), GetString(33233), ConstantHashValue(240), ConstantHashValue(223))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(33455), GetString(33444), ConstantHashValue(241), ConstantHashValue(223))
            ' Case 1 keeps case 0's title, array size and opening controls. It differs in the
            ' third SetupPage argument, ConstantHashValue(242), and in the hint GetString(68550)
            ' on the ConstantHashValue(177) range button.
            Case 1
                Dim hintText As String
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(158)
                ReDim Lbl(BtnCount)
                Pass.SetupPage(ConstantHashValue(159), ConstantHashValue(160), ConstantHashValue(242), True)
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(162), ConstantHashValue(163), Pass.LookupText(GetString(6711), ""), ConstantHashValue(158))
                Lbl(ConstantHashValue(164)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(166)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(40)) = Pass.FormatPlain(GetString(57643))
                ' The first typed button's height numbers are ConstantHashValue(243),
                ' ConstantHashValue(244) and ConstantHashValue(245), where case 0 used
                ' ConstantHashValue(167), ConstantHashValue(168) and ConstantHashValue(169).
                Lbl(ConstantHashValue(6)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57717), ConstantHashValue(0), ConstantHashValue(243), ConstantHashValue(244), "", ConstantHashValue(245))
                Lbl(ConstantHashValue(170)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57757), ConstantHashValue(0), ConstantHashValue(171), ConstantHashValue(172), GetString(57883), ConstantHashValue(173))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(35)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(25)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(36)) = Pass.FormatPlain(GetString(33646))
                Lbl(ConstantHashValue(2)) = Pass.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(33742), GetString(68550), ConstantHashValue(178), ConstantHashValue(179))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(180), _RangeType), GetString(10649), GetString(10745), ConstantHashValue(181), ConstantHashValue(182))
                Lbl(ConstantHashValue(18)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(15120), ConstantHashValue(0), ConstantHashValue(183), ConstantHashValue(184), GetString(1799), ConstantHashValue(115))
                Lbl(ConstantHashValue(26)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(1907), GetString(10506), ConstantHashValue(185), ConstantHashValue(186))
                Lbl(ConstantHashValue(9)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(1866), GetString(10506), ConstantHashValue(187), ConstantHashValue(188))
                Lbl(ConstantHashValue(112)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(1935), GetString(10506), ConstantHashValue(187), ConstantHashValue(189))
                Lbl(ConstantHashValue(190)) = Pass.FormatPlain(GetString(63055))
                ' The hint is put in a local first and then passed as the sixth argument of the
                ' typed button in slot ConstantHashValue(146). Nothing else reads it.
                hintText = GetString(65715)
                ' Where case 0 built a tool button and two range buttons after the
                ' GetString(63055) heading, case 1 builds this typed button and four range
                ' buttons. Two of the range buttons share range type ConstantHashValue(92).
                Lbl(ConstantHashValue(146)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(65758), ConstantHashValue(0), ConstantHashValue(246), ConstantHashValue(247), hintText, ConstantHashValue(160))
                Lbl(ConstantHashValue(248)) = Pass.BuildRangeButton(CType(ConstantHashValue(249), _RangeType), GetString(65861), GetString(10506), ConstantHashValue(192), ConstantHashValue(250))
                Lbl(ConstantHashValue(251)) = Pass.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(65928), GetString(65997), ConstantHashValue(253), ConstantHashValue(254))
                Lbl(ConstantHashValue(135)) = Pass.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(55113), GetString(75989), ConstantHashValue(192), ConstantHashValue(255))
                Lbl(ConstantHashValue(17)) = Pass.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(76650), GetString(79702), ConstantHashValue(192), ConstantHashValue(256))
                Lbl(ConstantHashValue(107)) = Pass.FormatRaw(GetString(61738))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(10301), GetString(10257), ConstantHashValue(187), ConstantHashValue(196))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(10261), GetString(10506), ConstantHashValue(187), ConstantHashValue(197))
                Lbl(ConstantHashValue(198)) = Pass.BuildLabelPlain(GetString(10261))
                Pass.BeginRow()
                Lbl(ConstantHashValue(199)) = Pass.BuildLabelWithHeight(GetString(10601), Pass.CurrentTop + Pass.RowSpacing - ConstantHashValue(12))
                Pass.EndRow()
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(32755), GetString(10506), ConstantHashValue(187), ConstantHashValue(200))
                Lbl(ConstantHashValue(19)) = Pass.FormatRaw(GetString(29297))
                Lbl(ConstantHashValue(20)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(29347), GetString(10506), ConstantHashValue(187), ConstantHashValue(201))
                Lbl(ConstantHashValue(22)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(29317), GetString(29523), ConstantHashValue(187), ConstantHashValue(202))
                Lbl(ConstantHashValue(203)) = Pass.BuildLabelPlain(GetString(29317))
                Pass.BeginRow()
                Lbl(ConstantHashValue(204)) = Pass.BuildLabelWithHeight(GetString(54421), Pass.CurrentTop + Pass.RowSpacing - ConstantHashValue(12))
                Pass.EndRow()
                Lbl(ConstantHashValue(23)) = Pass.BuildRangeButton(CType(ConstantHashValue(111), _RangeType), GetString(54716), GetString(29523), ConstantHashValue(187), ConstantHashValue(205))
                Pass.SetLocalHeads(ConstantHashValue(146), ConstantHashValue(206))
                Lbl(ConstantHashValue(28)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(208)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(209)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(158)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(105)) = Pass.TextHeadingC()
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(120)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(212)) = Pass.MakeTitle(GetString(197), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(98)) = Pass.MakeTitle(GetString(312), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(308), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Case 1 splits its titles after the fifth one: RestorePage and LayoutColumns run,
                ' and then the other five titles are built. The footers below split at the same
                ' point with the same LayoutColumns arguments.
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(160), ConstantHashValue(147), ConstantHashValue(206))
                Lbl(ConstantHashValue(147)) = Pass.MakeTitle(GetString(55124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(114)) = Pass.MakeTitle(GetString(275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeTitle(GetString(79840), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(213)) = Pass.MakeTitle(GetString(342), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(214)) = Pass.MakeTitle(GetString(332), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(215)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(62838), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Case 1 passes ConstantHashValue(257) as the first LayoutPanel argument, where
                ' case 0 passed ConstantHashValue(217).
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(257), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(218), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(21)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(47)) = Pass.MakeFooter(GetString(197), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(45)) = Pass.MakeFooter(GetString(312), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeFooter(GetString(308), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This is the footer split. Like the title split above, it has RestorePage and
                ' then LayoutColumns(ConstantHashValue(160), ConstantHashValue(147),
                ' ConstantHashValue(206)), and the five footers after it mirror the five titles
                ' built after the title split.
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(160), ConstantHashValue(147), ConstantHashValue(206))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(55124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(258)) = Pass.MakeFooter(GetString(275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(103)) = Pass.MakeFooter(GetString(79840), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(220)) = Pass.MakeFooter(GetString(342), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(221)) = Pass.MakeFooter(GetString(332), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(149))
                Lbl(ConstantHashValue(51)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(55469), ConstantHashValue(222), ConstantHashValue(223))
                Lbl(ConstantHashValue(117)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(224), ConstantHashValue(223))
                Lbl(ConstantHashValue(11)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(225), ConstantHashValue(223))
                Lbl(ConstantHashValue(55)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(197), GetString(62956), ConstantHashValue(226), ConstantHashValue(223))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62932), GetString(62935), ConstantHashValue(227), ConstantHashValue(223))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(63038), GetString(63018), ConstantHashValue(228), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62985), GetString(62981), ConstantHashValue(229), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(63096), GetString(63100), ConstantHashValue(230), ConstantHashValue(223))
                ' Case 1's first button run has nine buttons and ends with the GetString(72844)
                ' button in slot ConstantHashValue(85). Case 0 used that slot for its
                ' GetString(275) button, after the column change.
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(72844), GetString(72899), ConstantHashValue(259), ConstantHashValue(223))
                Pass.RestorePage()
                ' The button run's LayoutColumns ends with ConstantHashValue(149), which matches
                ' this block's margin. The title and footer splits in this case used
                ' ConstantHashValue(206) in that position.
                Pass.LayoutColumns(ConstantHashValue(160), ConstantHashValue(147), ConstantHashValue(149))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(67049), GetString(67083), ConstantHashValue(260), ConstantHashValue(223))
                Lbl(ConstantHashValue(261)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(275), GetString(6607), ConstantHashValue(231), ConstantHashValue(223))
                Lbl(ConstantHashValue(262)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(79840), GetString(67075), ConstantHashValue(263), ConstantHashValue(223))
                Lbl(ConstantHashValue(233)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(6713), GetString(6707), ConstantHashValue(234), ConstantHashValue(223))
                Lbl(ConstantHashValue(116)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(17786), GetString(17768), ConstantHashValue(235), ConstantHashValue(223))
                Lbl(ConstantHashValue(236)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(45256), GetString(45372), ConstantHashValue(237), ConstantHashValue(223))
                Lbl(ConstantHashValue(238)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(45360), GetString(45365), ConstantHashValue(239), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(33244), GetString(33233), ConstantHashValue(240), ConstantHashValue(223))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(33455), GetString(33444), ConstantHashValue(241), ConstantHashValue(223))
            ' Case 2 is the first grid layout. After its range and typed buttons it builds two
            ' header rows and then calls BuildGridRowB over two ranges of rows. Locals declared
            ' inside a Case block are scoped to that block in VB, so case 3 declares its own
            ' copies under the same names.
            Case 2
                Dim linkText As String
                Dim part1 As String
                Dim part2 As String
                Dim hint As String
                Dim h1, h2, h3, h4, h5, h6, h7 As Integer
                Dim secondText As String
                Dim groupHint As String
                FormTitle = GetString(12105)
                ' The grid layouts size the array with ConstantHashValue(264). Every slot that
                ' BuildGridRowB computes for the rows used below must be at most that value.
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                Pass.SetupPage(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(161), True)
                ' FormatCellRange gets different numbers here than in cases 0 and 1, and its
                ' lookup uses GetString(73078) instead of GetString(6711).
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(12), ConstantHashValue(266), ConstantHashValue(267), Pass.LookupText(GetString(73078), ""), ConstantHashValue(169))
                Lbl(ConstantHashValue(149)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(76)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(268)) = Pass.FormatPlain(GetString(57643))
                ' A single typed button follows the text boxes in this case, and its third
                ' argument is ConstantHashValue(2) rather than the ConstantHashValue(0) used in
                ' cases 0 and 1.
                Lbl(ConstantHashValue(2)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57717), ConstantHashValue(2), ConstantHashValue(269), ConstantHashValue(270), "", ConstantHashValue(271))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(33646))
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(73463), GetString(63416), ConstantHashValue(274), ConstantHashValue(275))
                ' linkText is read from GetString(73413) and used only as the hint of the typed
                ' button in slot ConstantHashValue(214).
                linkText = GetString(73413)
                Lbl(ConstantHashValue(214)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(73663), ConstantHashValue(0), ConstantHashValue(276), ConstantHashValue(277), linkText, ConstantHashValue(278))
                Lbl(ConstantHashValue(279)) = Pass.BuildRangeButton(CType(ConstantHashValue(59), _RangeType), GetString(73620), GetString(71703), ConstantHashValue(280), ConstantHashValue(281))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                Lbl(ConstantHashValue(25)) = Pass.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(12), _RangeType), GetString(63191), GetString(79702), ConstantHashValue(283), ConstantHashValue(284))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(61541), GetString(63416), ConstantHashValue(194), ConstantHashValue(285))
                Lbl(ConstantHashValue(18)) = Pass.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(71860), GetString(71809), ConstantHashValue(280), ConstantHashValue(286))
                Lbl(ConstantHashValue(287)) = Pass.FormatPlain(GetString(71907))
                part1 = GetString(71991)
                part2 = GetString(72065)
                ' The two parts are joined before LookupText runs, so the lookup sees one combined
                ' key. The group hint further down does the reverse: it looks up two texts
                ' separately and then joins the results.
                hint = Pass.LookupText(part1 & part2, "")
                ' BuildTypedButtonSimple takes three numbers after the hint. This call is the same
                ' in cases 2 and 3.
                Lbl(ConstantHashValue(147)) = Pass.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(72255), ConstantHashValue(0), ConstantHashValue(288), ConstantHashValue(289), hint, ConstantHashValue(271), ConstantHashValue(0), ConstantHashValue(191))
                ' The column sizes are built up step by step. h3 = h2 + h1 +
                ' ConstantHashValue(147), which with h1 = ConstantHashValue(147) and h2 =
                ' ConstantHashValue(0) is ConstantHashValue(0) + 2 × ConstantHashValue(147). h4
                ' adds ConstantHashValue(17) and subtracts ConstantHashValue(88), and h5, h6 and
                ' h7 each add another ConstantHashValue(17). So h7 = h4 + 3 ×
                ' ConstantHashValue(17), and changing h1 or the step shifts every later value.
                h1 = ConstantHashValue(147)
                h2 = ConstantHashValue(0)
                h3 = h2 + h1 + ConstantHashValue(147)
                h4 = h3 + ConstantHashValue(17) - ConstantHashValue(88)
                h5 = h4 + ConstantHashValue(17)
                h6 = h5 + ConstantHashValue(17)
                h7 = h6 + ConstantHashValue(17)
                ' The first header label is built outside any row with h2. The labels between
                ' BeginRow and EndRow get h3, h4, h5, h6 and h6 again. BuildGridRowB gives its
                ' five row buttons the same sequence (height1 to height4, then height4 again for
                ' lastIndex), so each header receives the same number as the grid cell built in
                ' the same position.
                Lbl(ConstantHashValue(290)) = Pass.BuildLabelSizedSimple(GetString(72209), h2)
                Pass.BeginRow()
                Lbl(ConstantHashValue(291)) = Pass.BuildLabelSizedSimple(GetString(72195), h3)
                Lbl(ConstantHashValue(292)) = Pass.BuildLabelSizedSimple(GetString(72288), h4)
                Lbl(ConstantHashValue(293)) = Pass.BuildLabelSizedSimple(GetString(72287), h5)
                Lbl(ConstantHashValue(278)) = Pass.BuildLabelSizedSimple(GetString(72258), h6)
                Lbl(ConstantHashValue(294)) = Pass.BuildLabelSizedSimple(GetString(72353), h6)
                Pass.EndRow()
                ' The second header row repeats the pattern with other texts. GetString(71598) is
                ' used for both of its h6 labels.
                Lbl(ConstantHashValue(295)) = Pass.BuildLabelSizedSimple(GetString(72408), h2)
                Pass.BeginRow()
                Lbl(ConstantHashValue(296)) = Pass.BuildLabelSizedSimple(GetString(72482), h3)
                Lbl(ConstantHashValue(297)) = Pass.BuildLabelSizedSimple(GetString(72471), h4)
                Lbl(ConstantHashValue(298)) = Pass.BuildLabelSizedSimple(GetString(70902), h5)
                Lbl(ConstantHashValue(299)) = Pass.BuildLabelSizedSimple(GetString(71598), h6)
                Lbl(ConstantHashValue(300)) = Pass.BuildLabelSizedSimple(GetString(71598), h6)
                Pass.EndRow()
                ' The first grid pass runs row from ConstantHashValue(1) to ConstantHashValue(15);
                ' if the upper bound were below the lower one, the body would not run. Each call
                ' writes one label and five buttons into slots derived from row, so the row range
                ' together with the stride in BuildGridRowB decides how many Lbl slots are used.
                For row As Integer = ConstantHashValue(1) To ConstantHashValue(15)
                    BuildGridRowB(row, Lbl, h3, h4, h5, h6, h7, Pass)
                Next
                ' The label between the two grid passes gets a hint built from two LookupText
                ' results joined after the lookups. A Nothing or empty result from either lookup
                ' adds nothing, because & treats Nothing as an empty string.
                Dim firstText As String = Pass.LookupText(GetString(69877), "")
                secondText = Pass.LookupText(GetString(92295), "")
                groupHint = firstText & secondText
                Lbl(ConstantHashValue(301)) = Pass.BuildLabelTextSimple(GetString(97306), ConstantHashValue(0), ConstantHashValue(302), groupHint)
                ' The second pass starts at ConstantHashValue(8). If its range overlaps the first,
                ' the shared rows are built again and the new values replace the earlier ones in
                ' those slots.
                For row As Integer = ConstantHashValue(8) To ConstantHashValue(67)
                    BuildGridRowB(row, Lbl, h3, h4, h5, h6, h7, Pass)
                Next
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                ' Cases 2, 3 and 5 add this second BuildLabelTextBasic call, for GetString(97593)
                ' with ConstantHashValue(305), in slot ConstantHashValue(105). The other cases
                ' don't make it.
                Lbl(ConstantHashValue(105)) = Pass.BuildLabelTextBasic(GetString(97593), ConstantHashValue(1), ConstantHashValue(305))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                ' This case sets the margins before SavePage, the reverse of the order in cases 0
                ' and 1.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Pass.SavePage()
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(97852), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This title passes ConstantHashValue(0) as its second argument, where the other
                ' titles in the block pass ConstantHashValue(15). Case 3 does the same for the
                ' same text.
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(197), ConstantHashValue(0), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(108)) = Pass.MakeTitle(GetString(96858), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' BackupPage(True) and RestorePage run back to back, followed by LayoutColumns.
                ' The titles after that form a second run, and RestoreBackup(True) closes the
                ' bracket before the panel text. A title added between BackupPage and
                ' RestoreBackup is built in the second run.
                Pass.BackupPage(True)
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(306), ConstantHashValue(37), ConstantHashValue(206))
                Lbl(ConstantHashValue(120)) = Pass.MakeTitle(GetString(338), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(19)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(97069), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(213)) = Pass.MakeTitle(GetString(97044), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeTitle(GetString(97145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Pass.RestoreBackup(True)
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                ' From case 2 on, slot ConstantHashValue(48) is built with BuildFullButtonHeight,
                ' which takes two texts. GetString(62838), which cases 0 and 1 passed as the
                ' second argument, is the third argument here.
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(308), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(173), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(97852), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeFooter(GetString(96858), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The footers split with the same BackupPage, RestorePage, LayoutColumns and
                ' RestoreBackup bracket as the titles. The first two LayoutColumns arguments are
                ' ConstantHashValue(160) and ConstantHashValue(19) here, where the titles used
                ' ConstantHashValue(306) and ConstantHashValue(37).
                Pass.BackupPage(True)
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(160), ConstantHashValue(19), ConstantHashValue(206))
                Lbl(ConstantHashValue(10)) = Pass.MakeFooter(GetString(275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(114)) = Pass.MakeFooter(GetString(338), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Pass.RestoreBackup(True)
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                Pass.SavePage()
                ' From this case on, the button block's second margin is ConstantHashValue(309).
                ' The LayoutColumns call that splits the button run below ends with the same
                ' value.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(97242), ConstantHashValue(310), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(224), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(62491), ConstantHashValue(225), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97852), GetString(95652), ConstantHashValue(311), ConstantHashValue(223))
                Pass.RestorePage()
                ' The button split happens after four buttons. The four after it include slot
                ' ConstantHashValue(85), which gets the GetString(97017) button, as in every later
                ' grid and non-grid case.
                Pass.LayoutColumns(ConstantHashValue(160), ConstantHashValue(19), ConstantHashValue(309))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(96858), GetString(95794), ConstantHashValue(312), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(275), GetString(6607), ConstantHashValue(313), ConstantHashValue(223))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(338), GetString(6594), ConstantHashValue(314), ConstantHashValue(223))
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(315), ConstantHashValue(223))
            ' Case 3 mirrors case 2 but uses BuildGridRowA, which adds a sixth button per row. Its
            ' header rows each gain a seventh label, sized h7, to match that button.
            Case 3
                Dim part1 As String
                Dim part2 As String
                Dim hint As String
                Dim h1, h2, h3, h4, h5, h6, h7 As Integer
                Dim secondText As String
                Dim groupHint As String
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                ' Page setup here goes through SetPageVisibility, which takes three arguments
                ' where SetupPage takes four.
                Pass.SetPageVisibility(ConstantHashValue(316), ConstantHashValue(160), True)
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(317), ConstantHashValue(318), Pass.LookupText(GetString(85741), ""), ConstantHashValue(169))
                Lbl(ConstantHashValue(149)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(76)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(268)) = Pass.FormatPlain(GetString(57643))
                ' This typed button's last argument is ConstantHashValue(191); case 2 passed
                ' ConstantHashValue(271) in that position.
                Lbl(ConstantHashValue(2)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57717), ConstantHashValue(2), ConstantHashValue(319), ConstantHashValue(320), "", ConstantHashValue(191))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(33646))
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(73463), GetString(63416), ConstantHashValue(274), ConstantHashValue(275))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                ' The tool button is cast from ConstantHashValue(12) here, instead of the
                ' ConstantHashValue(8) used in cases 0 and 2.
                Lbl(ConstantHashValue(25)) = Pass.BuildToolButtonBasic(CType(ConstantHashValue(12), _ToolButton))
                ' Where case 2 had a typed button and several range buttons, this case builds one
                ' range button of type ConstantHashValue(203) before the range button in slot
                ' ConstantHashValue(18).
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(84528), GetString(84490), ConstantHashValue(253), ConstantHashValue(321))
                Lbl(ConstantHashValue(18)) = Pass.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(71860), GetString(71809), ConstantHashValue(280), ConstantHashValue(322))
                Lbl(ConstantHashValue(287)) = Pass.FormatPlain(GetString(71907))
                part1 = GetString(71991)
                part2 = GetString(72065)
                hint = Pass.LookupText(part1 & part2, "")
                Lbl(ConstantHashValue(147)) = Pass.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(72255), ConstantHashValue(0), ConstantHashValue(288), ConstantHashValue(289), hint, ConstantHashValue(271), ConstantHashValue(0), ConstantHashValue(191))
                h1 = ConstantHashValue(147)
                h2 = ConstantHashValue(0)
                h3 = h2 + h1 + ConstantHashValue(147)
                h4 = h3 + ConstantHashValue(17) - ConstantHashValue(88)
                h5 = h4 + ConstantHashValue(17)
                h6 = h5 + ConstantHashValue(17)
                h7 = h6 + ConstantHashValue(17)
                Lbl(ConstantHashValue(290)) = Pass.BuildLabelSizedSimple(GetString(72209), h2)
                Pass.BeginRow()
                Lbl(ConstantHashValue(291)) = Pass.BuildLabelSizedSimple(GetString(72195), h3)
                Lbl(ConstantHashValue(292)) = Pass.BuildLabelSizedSimple(GetString(72288), h4)
                Lbl(ConstantHashValue(293)) = Pass.BuildLabelSizedSimple(GetString(72287), h5)
                Lbl(ConstantHashValue(278)) = Pass.BuildLabelSizedSimple(GetString(72258), h6)
                Lbl(ConstantHashValue(294)) = Pass.BuildLabelSizedSimple(GetString(72353), h6)
                ' The h7 label closes the first header row. It matches the extraIndex button that
                ' BuildGridRowA builds last in each row, using height5, which receives h7.
                Lbl(ConstantHashValue(274)) = Pass.BuildLabelSizedSimple(GetString(84772), h7)
                Pass.EndRow()
                Lbl(ConstantHashValue(295)) = Pass.BuildLabelSizedSimple(GetString(72408), h2)
                Pass.BeginRow()
                Lbl(ConstantHashValue(296)) = Pass.BuildLabelSizedSimple(GetString(72482), h3)
                Lbl(ConstantHashValue(297)) = Pass.BuildLabelSizedSimple(GetString(72471), h4)
                Lbl(ConstantHashValue(298)) = Pass.BuildLabelSizedSimple(GetString(70902), h5)
                Lbl(ConstantHashValue(299)) = Pass.BuildLabelSizedSimple(GetString(71598), h6)
                Lbl(ConstantHashValue(300)) = Pass.BuildLabelSizedSimple(GetString(71598), h6)
                ' The second header row also ends with an h7 label, so both header rows have one
                ' label for each of BuildGridRowA's six columns.
                Lbl(ConstantHashValue(180)) = Pass.BuildLabelSizedSimple(GetString(84923), h7)
                Pass.EndRow()
                ' Each row here writes six buttons and a label through BuildGridRowA. Its extra
                ' slot, row + ConstantHashValue(265), must also fit within BtnCount for every row
                ' in both passes.
                For row As Integer = ConstantHashValue(1) To ConstantHashValue(15)
                    BuildGridRowA(row, Lbl, h3, h4, h5, h6, h7, Pass)
                Next
                Dim firstText As String = Pass.LookupText(GetString(69877), "")
                secondText = Pass.LookupText(GetString(92295), "")
                groupHint = firstText & secondText
                Lbl(ConstantHashValue(301)) = Pass.BuildLabelTextSimple(GetString(97306), ConstantHashValue(0), ConstantHashValue(302), groupHint)
                For row As Integer = ConstantHashValue(8) To ConstantHashValue(67)
                    BuildGridRowA(row, Lbl, h3, h4, h5, h6, h7, Pass)
                Next
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(105)) = Pass.BuildLabelTextBasic(GetString(97593), ConstantHashValue(1), ConstantHashValue(305))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Pass.SavePage()
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(97852), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(197), ConstantHashValue(0), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(79840), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(19)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' As in case 2, the titles split into two runs inside a BackupPage/RestoreBackup
                ' bracket, after the sixth title and with the same LayoutColumns arguments.
                Pass.BackupPage(True)
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(306), ConstantHashValue(37), ConstantHashValue(206))
                Lbl(ConstantHashValue(120)) = Pass.MakeTitle(GetString(83522), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(22)) = Pass.MakeTitle(GetString(83607), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(83678), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(213)) = Pass.MakeTitle(GetString(97044), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeTitle(GetString(97145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Pass.RestoreBackup(True)
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' This case passes ConstantHashValue(323) as the first LayoutPanel argument.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(323), Lbl, Pass, ConstantHashValue(85))
                ' The footers that follow are built straight after TextHeadingE, with no SavePage
                ' or new SetMargins call. They therefore form one run under whatever state is
                ' current after the panel layout.
                Pass.SetLocalHeads(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(10)) = Pass.MakeFooter(GetString(79840), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(97852), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                ' The buttons also start without SavePage. They form a single run of six, with no
                ' RestorePage or LayoutColumns split.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(82054), ConstantHashValue(324), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(224), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(62491), ConstantHashValue(225), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97852), GetString(95652), ConstantHashValue(311), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(79840), GetString(67075), ConstantHashValue(325), ConstantHashValue(223))
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(315), ConstantHashValue(223))
            ' Case 4 is the shortest layout: no text boxes, no grid, and only the separator's
            ' BeginRow/EndRow pair. It is the only case that calls LayoutPanelC and SetPageSize,
            ' and the only one that keeps its margins in locals.
            Case 4
                Dim footerMargin As Integer
                Dim buttonMargin As Integer
                Dim leftMargin As Integer
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(158)
                ReDim Lbl(BtnCount)
                ' The third SetupPage argument is ConstantHashValue(0) here and in case 5.
                Pass.SetupPage(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(0), True)
                ' FormatCellRange here uses the same second and third numbers as case 5,
                ' ConstantHashValue(326) and ConstantHashValue(327), and ends with
                ' ConstantHashValue(85).
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(326), ConstantHashValue(327), Pass.LookupText(GetString(82590), ""), ConstantHashValue(85))
                Lbl(ConstantHashValue(328)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(138)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(25)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(329)) = Pass.FormatPlain(GetString(33646))
                ' The range button texts GetString(82790) and GetString(113708) come back in case
                ' 5, where GetString(113708) is also a title.
                Lbl(ConstantHashValue(4)) = Pass.BuildRangeButton(CType(ConstantHashValue(120), _RangeType), GetString(82790), GetString(107397), ConstantHashValue(330), ConstantHashValue(331))
                Lbl(ConstantHashValue(303)) = Pass.FormatPlain(GetString(63055))
                Lbl(ConstantHashValue(2)) = Pass.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(113708), GetString(84490), ConstantHashValue(332), ConstantHashValue(333))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(113940), GetString(10506), ConstantHashValue(332), ConstantHashValue(334))
                ' Both SetLocalHeads arguments are ConstantHashValue(206) here, and this is the
                ' only SetLocalHeads call in the case.
                Pass.SetLocalHeads(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(335)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                ' This case pairs BuildLabelForIndex and the separator under
                ' ConstantHashValue(109) instead of ConstantHashValue(16).
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(109))
                Pass.BeginRow()
                Lbl(ConstantHashValue(109)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(11)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(158)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(336)) = Pass.TextHeadingC()
                ' The titles come straight after the headings, with no SavePage or SetMargins
                ' before them, and form one run of four.
                Lbl(ConstantHashValue(34)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(35)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(40)) = Pass.MakeTitle(GetString(114564), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(36)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(81)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanelC receives the metrics local as an extra argument. Because no line in
                ' this routine assigns it, it is still Nothing when passed, and nothing after this
                ' call reads it.
                PanelLayoutHelper.LayoutPanelC(ConstantHashValue(337), metrics, Lbl, Pass, ConstantHashValue(85))
                ' SetPageSize runs after the panel layout and before the margins for the footers
                ' are set.
                Pass.SetPageSize(ConstantHashValue(338), ConstantHashValue(116), ConstantHashValue(0))
                ' The margins are read into locals once and reused: leftMargin for both blocks,
                ' footerMargin for the footers and buttonMargin for the buttons. Example: the
                ' footers get SetMargins(ConstantHashValue(90), ConstantHashValue(206)), and the
                ' buttons get SetMargins(ConstantHashValue(90), ConstantHashValue(339)).
                footerMargin = ConstantHashValue(206)
                buttonMargin = ConstantHashValue(339)
                leftMargin = ConstantHashValue(90)
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                Pass.SavePage()
                Pass.SetMargins(leftMargin, footerMargin)
                Lbl(ConstantHashValue(45)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(340)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(220)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(209)) = Pass.MakeFooter(GetString(111876), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' In this case GetString(111980) takes the place of the GetString(476) text that
                ' the other cases format before their buttons, and it goes into slot
                ' ConstantHashValue(339).
                Lbl(ConstantHashValue(339)) = Pass.FormatPlain(GetString(111980))
                Pass.SavePage()
                Pass.SetMargins(leftMargin, buttonMargin)
                ' The buttons here end with ConstantHashValue(342) instead of
                ' ConstantHashValue(223). The block is a single run of six with no column split,
                ' and slot ConstantHashValue(85) gets the first button rather than the last.
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(112047), GetString(112098), ConstantHashValue(341), ConstantHashValue(342))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(224), ConstantHashValue(342))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(225), ConstantHashValue(342))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(112365), GetString(112348), ConstantHashValue(343), ConstantHashValue(342))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(344), ConstantHashValue(342))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(111876), GetString(112422), ConstantHashValue(345), ConstantHashValue(342))
            ' Case 5 is the third grid layout and uses BuildGridRowC, which builds four buttons
            ' per row. Each header row has four sized labels after its h2 label, matching height1
            ' through height4.
            Case 5
                Dim h1, h2, h3, h4, h5, h6, h7 As Integer
                Dim secondText As String
                Dim groupHint As String
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                ' SetupPage's first argument is ConstantHashValue(116) here. Like case 4, the
                ' third argument is ConstantHashValue(0).
                Pass.SetupPage(ConstantHashValue(116), ConstantHashValue(160), ConstantHashValue(0), True)
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(326), ConstantHashValue(327), Pass.LookupText(GetString(112403), ""), ConstantHashValue(85))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(33646))
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButton(CType(ConstantHashValue(120), _RangeType), GetString(82790), GetString(71703), ConstantHashValue(274), ConstantHashValue(331))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(112607), GetString(63416), ConstantHashValue(283), ConstantHashValue(346))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(113708), GetString(84490), ConstantHashValue(332), ConstantHashValue(333))
                ' The heading before the grid is GetString(110958). Cases 2 and 3 used
                ' GetString(71907) there and followed it with a typed button, which this case
                ' doesn't build.
                Lbl(ConstantHashValue(287)) = Pass.FormatPlain(GetString(110958))
                h1 = ConstantHashValue(147)
                h2 = ConstantHashValue(0)
                h3 = h2 + h1 + ConstantHashValue(147)
                h4 = h3 + ConstantHashValue(17) - ConstantHashValue(88)
                h5 = h4 + ConstantHashValue(17)
                h6 = h5 + ConstantHashValue(17)
                h7 = h6 + ConstantHashValue(17)
                Lbl(ConstantHashValue(290)) = Pass.BuildLabelSizedSimple(GetString(72209), h2)
                Pass.BeginRow()
                ' The labels inside this row get h3, h4, h5 and h6, the same sequence
                ' BuildGridRowC gives its four buttons as height1 through height4.
                Lbl(ConstantHashValue(291)) = Pass.BuildLabelSizedSimple(GetString(72195), h3)
                Lbl(ConstantHashValue(292)) = Pass.BuildLabelSizedSimple(GetString(111036), h4)
                Lbl(ConstantHashValue(293)) = Pass.BuildLabelSizedSimple(GetString(111008), h5)
                Lbl(ConstantHashValue(278)) = Pass.BuildLabelSizedSimple(GetString(110999), h6)
                Pass.EndRow()
                Lbl(ConstantHashValue(295)) = Pass.BuildLabelSizedSimple(GetString(72408), h2)
                Pass.BeginRow()
                Lbl(ConstantHashValue(296)) = Pass.BuildLabelSizedSimple(GetString(111151), h3)
                Lbl(ConstantHashValue(297)) = Pass.BuildLabelSizedSimple(GetString(111123), h4)
                Lbl(ConstantHashValue(298)) = Pass.BuildLabelSizedSimple(GetString(111110), h5)
                Lbl(ConstantHashValue(299)) = Pass.BuildLabelSizedSimple(GetString(111213), h6)
                Pass.EndRow()
                ' Both grid passes here call BuildGridRowC over the same row ranges as cases 2 and
                ' 3, so each row writes a label and four block slots.
                For row As Integer = ConstantHashValue(1) To ConstantHashValue(15)
                    BuildGridRowC(row, Lbl, h3, h4, h5, h6, h7, Pass)
                Next
                Dim firstText As String = Pass.LookupText(GetString(69877), "")
                secondText = Pass.LookupText(GetString(92295), "")
                groupHint = firstText & secondText
                ' The group label uses GetString(111451) and ConstantHashValue(347), where cases 2
                ' and 3 used GetString(97306) and ConstantHashValue(302). The groupHint is built
                ' the same way.
                Lbl(ConstantHashValue(301)) = Pass.BuildLabelTextSimple(GetString(111451), ConstantHashValue(0), ConstantHashValue(347), groupHint)
                For row As Integer = ConstantHashValue(8) To ConstantHashValue(67)
                    BuildGridRowC(row, Lbl, h3, h4, h5, h6, h7, Pass)
                Next
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(105)) = Pass.BuildLabelTextBasic(GetString(97593), ConstantHashValue(1), ConstantHashValue(305))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                Pass.SetMargins(ConstantHashValue(116), ConstantHashValue(206))
                Pass.SavePage()
                ' Six titles in one run; this case has no BackupPage bracket anywhere.
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(112607), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(113708), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(108)) = Pass.MakeTitle(GetString(101597), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(101813), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' ConstantHashValue(348) is the first LayoutPanel argument for this case.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(348), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(173), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                ' The footers and the buttons each start with SavePage and SetMargins, but neither
                ' block is split into columns.
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(114564), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(112098), ConstantHashValue(341), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(224), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(62491), ConstantHashValue(225), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(114564), GetString(100377), ConstantHashValue(349), ConstantHashValue(223))
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(315), ConstantHashValue(223))
            ' Case 6 has no grid. It adds raw-formatted texts and an indexed range button between
            ' the range groups, and it builds eleven buttons in one run.
            Case 6
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                Pass.SetPageVisibility(ConstantHashValue(350), ConstantHashValue(160), True)
                ' FormatCellRange opens with ConstantHashValue(12) here, as in case 2; cases 3, 4,
                ' 5, 7, 8 and 9 open with ConstantHashValue(1).
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(12), ConstantHashValue(351), ConstantHashValue(352), Pass.LookupText(GetString(100607), ""), ConstantHashValue(353))
                Lbl(ConstantHashValue(149)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(76)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(268)) = Pass.FormatPlain(GetString(57643))
                Lbl(ConstantHashValue(2)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(57717), ConstantHashValue(2), ConstantHashValue(354), ConstantHashValue(355), "", ConstantHashValue(271))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(33641), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(29523), ConstantHashValue(43), ConstantHashValue(176))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(101151))
                Lbl(ConstantHashValue(356)) = Pass.FormatRaw(GetString(100174))
                Lbl(ConstantHashValue(104)) = Pass.BuildRangeButton(CType(ConstantHashValue(274), _RangeType), GetString(100269), GetString(100227), ConstantHashValue(274), ConstantHashValue(357))
                ' BuildRangeButtonIndexed takes two more arguments than BuildRangeButton: a text,
                ' GetString(62956), and ConstantHashValue(0). Cases 7, 8 and 9 repeat this call
                ' with range type ConstantHashValue(386) instead of ConstantHashValue(42).
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButtonIndexed(CType(ConstantHashValue(42), _RangeType), GetString(100308), GetString(98340), ConstantHashValue(274), ConstantHashValue(358), GetString(62956), ConstantHashValue(0))
                Lbl(ConstantHashValue(198)) = Pass.FormatRaw(GetString(98427))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(98528), GetString(105830), ConstantHashValue(192), ConstantHashValue(359))
                Lbl(ConstantHashValue(26)) = Pass.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(105800), GetString(79702), ConstantHashValue(192), ConstantHashValue(361))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                ' This typed button's hint is passed straight from GetString(106027), not through
                ' a local, and its last argument is ConstantHashValue(364).
                Lbl(ConstantHashValue(25)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(105926), ConstantHashValue(0), ConstantHashValue(362), ConstantHashValue(363), GetString(106027), ConstantHashValue(364))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(43), _RangeType), GetString(106008), GetString(106054), ConstantHashValue(192), ConstantHashValue(365))
                Lbl(ConstantHashValue(102)) = Pass.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(106227), GetString(65997), ConstantHashValue(192), ConstantHashValue(366))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(43), _RangeType), GetString(106183), GetString(63416), ConstantHashValue(192), ConstantHashValue(367))
                Lbl(ConstantHashValue(18)) = Pass.BuildRangeButton(CType(ConstantHashValue(101), _RangeType), GetString(106267), GetString(71809), ConstantHashValue(280), ConstantHashValue(368))
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                ' The titles are built with ConstantHashValue(141) as the first margin, and that
                ' margin is set before SavePage.
                Pass.SetMargins(ConstantHashValue(141), ConstantHashValue(206))
                Pass.SavePage()
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(112365), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(104758), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(108)) = Pass.MakeTitle(GetString(104715), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The titles split after the fifth one, inside a BackupPage/RestoreBackup bracket.
                ' LayoutColumns here takes ConstantHashValue(316) and then ConstantHashValue(206)
                ' twice.
                Pass.BackupPage(True)
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(316), ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeTitle(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(213)) = Pass.MakeTitle(GetString(96858), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(103510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(19)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Pass.RestoreBackup(True)
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' ConstantHashValue(369) is the first LayoutPanel argument, and the SetLocalHeads
                ' after it passes ConstantHashValue(141), the same value as the title margin.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(369), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(141), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                ' The footers start with SetMargins alone, with no SavePage, and form one run of
                ' eight.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(114)) = Pass.MakeFooter(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeFooter(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(10)) = Pass.MakeFooter(GetString(96858), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(20)) = Pass.MakeFooter(GetString(103510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                ' The button block also starts with SetMargins only. All eleven buttons are built
                ' in one run, ending with slot ConstantHashValue(85).
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(131047), ConstantHashValue(310), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(370), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(371), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129085), GetString(98340), ConstantHashValue(372), ConstantHashValue(223))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129095), GetString(129207), ConstantHashValue(373), ConstantHashValue(223))
                Lbl(ConstantHashValue(55)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62932), GetString(62935), ConstantHashValue(374), ConstantHashValue(223))
                Lbl(ConstantHashValue(116)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(104853), GetString(129336), ConstantHashValue(375), ConstantHashValue(223))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129445), GetString(115048), ConstantHashValue(376), ConstantHashValue(223))
                Lbl(ConstantHashValue(51)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(115103), GetString(115173), ConstantHashValue(377), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(96858), GetString(95794), ConstantHashValue(378), ConstantHashValue(223))
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(379), ConstantHashValue(223))
            ' Cases 7 and 8 run the same sequence of calls. They differ only in a few texts and
            ' numbers: the typed button heights, some range button hints and numbers, the order of
            ' the two sized labels, and the first button's hint.
            Case 7
                Dim linkText As String
                Dim baseHint As String
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                ' SetupPage gets the literal -1 as its third argument here and in case 8, not a
                ' ConstantHashValue result.
                Pass.SetupPage(ConstantHashValue(350), ConstantHashValue(160), -1, True)
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(380), ConstantHashValue(381), Pass.LookupText(GetString(115429), ""), ConstantHashValue(353))
                Lbl(ConstantHashValue(149)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(76)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(268)) = Pass.FormatPlain(GetString(57643))
                linkText = GetString(121897)
                ' BuildTypedButtonLabel takes six arguments with no trailing number. linkText,
                ' read from GetString(121897) just above, is its last argument.
                Lbl(ConstantHashValue(2)) = Pass.BuildTypedButtonLabel(CType(ConstantHashValue(1), _ButtonType), GetString(121870), ConstantHashValue(1), ConstantHashValue(382), ConstantHashValue(383), linkText)
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                ' The two fixed range buttons keep their captions but take hints GetString(122184)
                ' and GetString(122248) here, and the second ends with ConstantHashValue(384).
                ' Cases 8 and 9 repeat this.
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(122184), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(122248), ConstantHashValue(43), ConstantHashValue(384))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(101151))
                Lbl(ConstantHashValue(356)) = Pass.FormatRaw(GetString(100174))
                Lbl(ConstantHashValue(104)) = Pass.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(100269), GetString(122471), ConstantHashValue(274), ConstantHashValue(385))
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetString(100308), GetString(98340), ConstantHashValue(274), ConstantHashValue(358), GetString(62956), ConstantHashValue(0))
                Lbl(ConstantHashValue(198)) = Pass.FormatRaw(GetString(98427))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(98528), GetString(105830), ConstantHashValue(192), ConstantHashValue(359))
                Lbl(ConstantHashValue(26)) = Pass.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(121196), GetString(121308), ConstantHashValue(192), ConstantHashValue(361))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                Lbl(ConstantHashValue(278)) = Pass.FormatRaw(GetString(121812))
                ' baseHint comes from LookupText on GetString(120068) and becomes the sixth
                ' argument of the typed button. That button's last argument is
                ' ConstantHashValue(316).
                baseHint = Pass.LookupText(GetString(120068), "")
                Lbl(ConstantHashValue(25)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(140855), ConstantHashValue(1), ConstantHashValue(387), ConstantHashValue(388), baseHint, ConstantHashValue(316))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(140902), GetString(146565), ConstantHashValue(192), ConstantHashValue(389))
                Lbl(ConstantHashValue(101)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(146907), GetString(10257), ConstantHashValue(192), ConstantHashValue(390))
                Lbl(ConstantHashValue(102)) = Pass.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(147116), GetString(147084), ConstantHashValue(192), ConstantHashValue(391))
                ' Both sized labels in this row use ConstantHashValue(392) rather than the h
                ' values of the grid cases. Case 8 builds the same two texts in the opposite
                ' order.
                Pass.BeginRow()
                Lbl(ConstantHashValue(292)) = Pass.BuildLabelSizedSimple(GetString(145908), ConstantHashValue(392))
                Lbl(ConstantHashValue(293)) = Pass.BuildLabelSizedSimple(GetString(132712), ConstantHashValue(392))
                Pass.EndRow()
                Lbl(ConstantHashValue(103)) = Pass.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(132737), GetString(79702), ConstantHashValue(192), ConstantHashValue(393))
                Lbl(ConstantHashValue(294)) = Pass.FormatRaw(GetString(133061))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(131575), GetString(121308), ConstantHashValue(192), ConstantHashValue(394))
                Lbl(ConstantHashValue(395)) = Pass.FormatRaw(GetString(131884))
                Lbl(ConstantHashValue(18)) = Pass.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(106267), GetString(71809), ConstantHashValue(280), ConstantHashValue(368))
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                ' The titles are one run of nine under the margins set just before SavePage, with
                ' no BackupPage bracket.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Pass.SavePage()
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(112365), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeTitle(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(108)) = Pass.MakeTitle(GetString(138694), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(103510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(19)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Cases 7 and 8 pass the same ConstantHashValue(396) to LayoutPanel and the same
                ' ConstantHashValue(338) to the SetLocalHeads after it.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(396), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(338), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                ' The footers start with SetMargins only, with no SavePage, and their eight texts
                ' match the titles except that GetString(112365) is left out.
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(114)) = Pass.MakeFooter(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeFooter(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(10)) = Pass.MakeFooter(GetString(138694), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(20)) = Pass.MakeFooter(GetString(103510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                ' The button block does start with SavePage. It splits after the seventh button
                ' with RestorePage and LayoutColumns(ConstantHashValue(398),
                ' ConstantHashValue(32), ConstantHashValue(309)), and cases 8 and 9 split at the
                ' same point with the same arguments.
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(138082), ConstantHashValue(397), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(370), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(371), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129085), GetString(98340), ConstantHashValue(372), ConstantHashValue(223))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129095), GetString(129207), ConstantHashValue(373), ConstantHashValue(223))
                Lbl(ConstantHashValue(55)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62932), GetString(62935), ConstantHashValue(374), ConstantHashValue(223))
                Lbl(ConstantHashValue(116)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(104853), GetString(129336), ConstantHashValue(375), ConstantHashValue(223))
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(136721), GetString(136893), ConstantHashValue(399), ConstantHashValue(223))
                Lbl(ConstantHashValue(117)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(136836), GetString(137014), ConstantHashValue(400), ConstantHashValue(223))
                Lbl(ConstantHashValue(51)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(115103), GetString(115173), ConstantHashValue(377), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(137184), GetString(137152), ConstantHashValue(401), ConstantHashValue(223))
                Lbl(ConstantHashValue(11)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(158492), GetString(158467), ConstantHashValue(402), ConstantHashValue(223))
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(379), ConstantHashValue(223))
            ' Case 8 repeats case 7's outline. The differences are listed on case 7.
            Case 8
                Dim linkText As String
                Dim baseHint As String
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                Pass.SetupPage(ConstantHashValue(350), ConstantHashValue(160), -1, True)
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(380), ConstantHashValue(381), Pass.LookupText(GetString(115429), ""), ConstantHashValue(353))
                Lbl(ConstantHashValue(149)) = Pass.BuildTextBox(GetString(32645), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(76)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(268)) = Pass.FormatPlain(GetString(57643))
                linkText = GetString(121897)
                ' This is the same call as in case 7, with ConstantHashValue(403) and
                ' ConstantHashValue(404) as the height numbers.
                Lbl(ConstantHashValue(2)) = Pass.BuildTypedButtonLabel(CType(ConstantHashValue(1), _ButtonType), GetString(121870), ConstantHashValue(1), ConstantHashValue(403), ConstantHashValue(404), linkText)
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(122184), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(122248), ConstantHashValue(43), ConstantHashValue(384))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(101151))
                Lbl(ConstantHashValue(356)) = Pass.FormatRaw(GetString(100174))
                ' The ConstantHashValue(104) range button takes hint GetString(156215) here, where
                ' case 7 used GetString(122471).
                Lbl(ConstantHashValue(104)) = Pass.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(100269), GetString(156215), ConstantHashValue(274), ConstantHashValue(385))
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetString(100308), GetString(98340), ConstantHashValue(274), ConstantHashValue(358), GetString(62956), ConstantHashValue(0))
                Lbl(ConstantHashValue(198)) = Pass.FormatRaw(GetString(98427))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(98528), GetString(105830), ConstantHashValue(192), ConstantHashValue(359))
                Lbl(ConstantHashValue(26)) = Pass.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(121196), GetString(121308), ConstantHashValue(192), ConstantHashValue(361))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                Lbl(ConstantHashValue(278)) = Pass.FormatRaw(GetString(121812))
                baseHint = Pass.LookupText(GetString(120068), "")
                ' The typed button's fifth argument is ConstantHashValue(405) here, where case 7
                ' passed ConstantHashValue(388).
                Lbl(ConstantHashValue(25)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(140855), ConstantHashValue(1), ConstantHashValue(387), ConstantHashValue(405), baseHint, ConstantHashValue(316))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(162100), GetString(162323), ConstantHashValue(192), ConstantHashValue(406))
                Lbl(ConstantHashValue(101)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(146907), GetString(10257), ConstantHashValue(192), ConstantHashValue(407))
                Lbl(ConstantHashValue(102)) = Pass.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(162622), GetString(65997), ConstantHashValue(192), ConstantHashValue(408))
                Pass.BeginRow()
                ' The two sized-label texts come in the reverse order from case 7, and both still
                ' use ConstantHashValue(392).
                Lbl(ConstantHashValue(292)) = Pass.BuildLabelSizedSimple(GetString(132712), ConstantHashValue(392))
                Lbl(ConstantHashValue(293)) = Pass.BuildLabelSizedSimple(GetString(145908), ConstantHashValue(392))
                Pass.EndRow()
                ' This range button takes hint GetString(63416) and ConstantHashValue(409), where
                ' case 7 used GetString(79702) and ConstantHashValue(393).
                Lbl(ConstantHashValue(103)) = Pass.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(132737), GetString(63416), ConstantHashValue(192), ConstantHashValue(409))
                Lbl(ConstantHashValue(294)) = Pass.FormatRaw(GetString(133061))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(131575), GetString(121308), ConstantHashValue(192), ConstantHashValue(410))
                Lbl(ConstantHashValue(395)) = Pass.FormatRaw(GetString(131884))
                Lbl(ConstantHashValue(18)) = Pass.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(106267), GetString(71809), ConstantHashValue(280), ConstantHashValue(368))
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Pass.SavePage()
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(112365), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeTitle(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(108)) = Pass.MakeTitle(GetString(138694), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(103510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(19)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(396), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(338), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(114)) = Pass.MakeFooter(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeFooter(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(10)) = Pass.MakeFooter(GetString(138694), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(20)) = Pass.MakeFooter(GetString(103510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                ' Only the hint GetString(151502) and the number ConstantHashValue(411) set this
                ' first button apart from case 7's.
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(151502), ConstantHashValue(411), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(370), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(371), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129085), GetString(98340), ConstantHashValue(372), ConstantHashValue(223))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129095), GetString(129207), ConstantHashValue(373), ConstantHashValue(223))
                Lbl(ConstantHashValue(55)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62932), GetString(62935), ConstantHashValue(374), ConstantHashValue(223))
                Lbl(ConstantHashValue(116)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(104853), GetString(129336), ConstantHashValue(375), ConstantHashValue(223))
                ' The button split matches case 7's: the same RestorePage and LayoutColumns
                ' arguments, with the same six buttons after it.
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(136721), GetString(136893), ConstantHashValue(399), ConstantHashValue(223))
                Lbl(ConstantHashValue(117)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(136836), GetString(137014), ConstantHashValue(400), ConstantHashValue(223))
                Lbl(ConstantHashValue(51)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(115103), GetString(115173), ConstantHashValue(377), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(137184), GetString(137152), ConstantHashValue(401), ConstantHashValue(223))
                Lbl(ConstantHashValue(11)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(158492), GetString(158467), ConstantHashValue(402), ConstantHashValue(223))
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(379), ConstantHashValue(223))
            ' Case 9 follows case 7's outline with some differences. It opens with
            ' SetPageVisibility, and it has no GetString(57643) text and no typed button after the
            ' text boxes. It also has two range buttons of type ConstantHashValue(416) and no
            ' sized-label row, and it uses ConstantHashValue(420) as the first margin for titles
            ' and footers.
            Case 9
                Dim baseHint As String
                FormTitle = GetString(12105)
                BtnCount = ConstantHashValue(264)
                ReDim Lbl(BtnCount)
                Pass.SetPageVisibility(ConstantHashValue(350), ConstantHashValue(160), True)
                Lbl(ConstantHashValue(1)) = Pass.FormatCellRange(ConstantHashValue(1), ConstantHashValue(380), ConstantHashValue(381), Pass.LookupText(GetString(115429), ""), ConstantHashValue(353))
                ' The first text box shows GetString(147797) instead of the GetString(32645) used
                ' in cases 0, 1, 2, 3, 6, 7 and 8.
                Lbl(ConstantHashValue(149)) = Pass.BuildTextBox(GetString(147797), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(76)) = Pass.BuildTextBox(GetString(57424), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                Lbl(ConstantHashValue(23)) = Pass.FormatPlain(GetString(62491))
                Lbl(ConstantHashValue(21)) = Pass.FormatPlain(GetString(55515))
                Lbl(ConstantHashValue(272)) = Pass.FormatPlain(GetString(33473))
                Lbl(ConstantHashValue(15)) = Pass.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(539), GetString(122184), ConstantHashValue(174), ConstantHashValue(175))
                Lbl(ConstantHashValue(8)) = Pass.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(81), GetString(122248), ConstantHashValue(43), ConstantHashValue(384))
                Lbl(ConstantHashValue(273)) = Pass.FormatPlain(GetString(101151))
                Lbl(ConstantHashValue(356)) = Pass.FormatRaw(GetString(100174))
                Lbl(ConstantHashValue(104)) = Pass.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(100269), GetString(154445), ConstantHashValue(274), ConstantHashValue(385))
                Lbl(ConstantHashValue(6)) = Pass.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetString(100308), GetString(98340), ConstantHashValue(274), ConstantHashValue(358), GetString(62956), ConstantHashValue(0))
                Lbl(ConstantHashValue(198)) = Pass.FormatRaw(GetString(98427))
                Lbl(ConstantHashValue(24)) = Pass.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(98528), GetString(105830), ConstantHashValue(192), ConstantHashValue(359))
                Lbl(ConstantHashValue(26)) = Pass.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(121196), GetString(121308), ConstantHashValue(192), ConstantHashValue(361))
                Lbl(ConstantHashValue(282)) = Pass.FormatPlain(GetString(63055))
                Lbl(ConstantHashValue(278)) = Pass.FormatRaw(GetString(151840))
                ' baseHint comes from GetString(151873) here. The typed button that uses it ends
                ' with ConstantHashValue(265).
                baseHint = Pass.LookupText(GetString(151873), "")
                Lbl(ConstantHashValue(25)) = Pass.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(151945), ConstantHashValue(1), ConstantHashValue(412), ConstantHashValue(413), baseHint, ConstantHashValue(265))
                Lbl(ConstantHashValue(12)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(140902), GetString(152066), ConstantHashValue(192), ConstantHashValue(414))
                Lbl(ConstantHashValue(101)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(146907), GetString(172237), ConstantHashValue(192), ConstantHashValue(415))
                ' These two range buttons share range type ConstantHashValue(416) and fourth
                ' argument ConstantHashValue(192), and take the slots ConstantHashValue(102) and
                ' ConstantHashValue(103).
                Lbl(ConstantHashValue(102)) = Pass.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(172399), GetString(172437), ConstantHashValue(192), ConstantHashValue(417))
                Lbl(ConstantHashValue(103)) = Pass.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(172535), GetString(172568), ConstantHashValue(192), ConstantHashValue(418))
                Lbl(ConstantHashValue(7)) = Pass.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(131575), GetString(172753), ConstantHashValue(192), ConstantHashValue(419))
                Lbl(ConstantHashValue(395)) = Pass.FormatRaw(GetString(131884))
                Lbl(ConstantHashValue(18)) = Pass.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(106267), GetString(71809), ConstantHashValue(280), ConstantHashValue(368))
                Pass.SetLocalHeads(ConstantHashValue(303), ConstantHashValue(206))
                Lbl(ConstantHashValue(304)) = Pass.FormatPlain(GetString(55666))
                Lbl(ConstantHashValue(3)) = Pass.BuildLabelTextBasic(GetString(56103), ConstantHashValue(1), ConstantHashValue(207))
                Lbl(ConstantHashValue(30)) = Pass.BuildLabelForIndex(ConstantHashValue(16))
                Pass.BeginRow()
                Lbl(ConstantHashValue(16)) = Pass.BuildSeparator()
                Pass.EndRow()
                Lbl(ConstantHashValue(106)) = Pass.BuildLabelA()
                Lbl(ConstantHashValue(98)) = Pass.BuildLabelC()
                Lbl(ConstantHashValue(264)) = Pass.FormatDefault()
                Lbl(ConstantHashValue(27)) = Pass.BuildLabelB()
                Lbl(ConstantHashValue(136)) = Pass.TextHeadingC()
                ' Titles and footers both use ConstantHashValue(420) as the first margin in this
                ' case, but the buttons go back to ConstantHashValue(206).
                Pass.SetMargins(ConstantHashValue(420), ConstantHashValue(206))
                Pass.SavePage()
                Lbl(ConstantHashValue(65)) = Pass.MakeTitle(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(107)) = Pass.MakeTitle(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(4)) = Pass.MakeTitle(GetString(112365), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(9)) = Pass.MakeTitle(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(110)) = Pass.MakeTitle(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(111)) = Pass.MakeTitle(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(109)) = Pass.MakeTitle(GetString(176774), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(213)) = Pass.MakeTitle(GetString(165237), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(19)) = Pass.MakeTitle(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(307)) = Pass.FormatPlain(GetString(62748))
                Lbl(ConstantHashValue(48)) = Pass.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(97114), GetString(62838), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' ConstantHashValue(421) is the first LayoutPanel argument for this case.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(421), Lbl, Pass, ConstantHashValue(85))
                Pass.SetLocalHeads(ConstantHashValue(338), ConstantHashValue(85))
                Lbl(ConstantHashValue(64)) = Pass.TextHeadingE()
                Pass.SetMargins(ConstantHashValue(420), ConstantHashValue(206))
                Lbl(ConstantHashValue(41)) = Pass.MakeFooter(GetString(539), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(112)) = Pass.MakeFooter(GetString(81), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(113)) = Pass.MakeFooter(GetString(103835), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(114)) = Pass.MakeFooter(GetString(62932), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(119)) = Pass.MakeFooter(GetString(104853), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(10)) = Pass.MakeFooter(GetString(176774), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(20)) = Pass.MakeFooter(GetString(165237), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(118)) = Pass.MakeFooter(GetString(97017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Lbl(ConstantHashValue(121)) = Pass.FormatPlain(GetString(476))
                Pass.SavePage()
                Pass.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                Lbl(ConstantHashValue(58)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(55334), GetString(138082), ConstantHashValue(397), ConstantHashValue(223))
                Lbl(ConstantHashValue(115)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(539), GetString(55515), ConstantHashValue(370), ConstantHashValue(223))
                Lbl(ConstantHashValue(56)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(81), GetString(55584), ConstantHashValue(371), ConstantHashValue(223))
                Lbl(ConstantHashValue(59)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129085), GetString(98340), ConstantHashValue(372), ConstantHashValue(223))
                Lbl(ConstantHashValue(60)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(129095), GetString(129207), ConstantHashValue(373), ConstantHashValue(223))
                Lbl(ConstantHashValue(55)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(62932), GetString(62935), ConstantHashValue(374), ConstantHashValue(223))
                Lbl(ConstantHashValue(116)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(104853), GetString(129336), ConstantHashValue(375), ConstantHashValue(223))
                ' The split point and arguments match cases 7 and 8; the buttons after it differ
                ' only in slots ConstantHashValue(57) and ConstantHashValue(11).
                Pass.RestorePage()
                Pass.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                Lbl(ConstantHashValue(54)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(136721), GetString(136893), ConstantHashValue(399), ConstantHashValue(223))
                Lbl(ConstantHashValue(117)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(136836), GetString(137014), ConstantHashValue(400), ConstantHashValue(223))
                Lbl(ConstantHashValue(51)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(115103), GetString(115173), ConstantHashValue(377), ConstantHashValue(223))
                Lbl(ConstantHashValue(57)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(170375), GetString(170639), ConstantHashValue(422), ConstantHashValue(223))
                Lbl(ConstantHashValue(11)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(170807), GetString(169116), ConstantHashValue(423), ConstantHashValue(223))
                ' Slot ConstantHashValue(85) gets the last button in cases 2, 3, 5, 6, 7, 8 and 9,
                ' each time with caption GetString(97017) and hint GetString(95770).
                Lbl(ConstantHashValue(85)) = Pass.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(97017), GetString(95770), ConstantHashValue(379), ConstantHashValue(223))
        End Select
    End Sub

    ''' <summary>
    ''' Builds one grid row: a plain label for the row number, then six buttons between BeginRow and
    ''' EndRow, each stored in a slot derived from row. index1 to index4 sit in a block of
    ''' ConstantHashValue(7) slots, and for the first row that block starts at
    ''' ConstantHashValue(236). labelIndex, lastIndex and extraIndex instead move up by one slot per
    ''' row from their own bases. The caller must size labels so the highest of these, for the last
    ''' row, is within the array.
    ''' </summary>
    Private Sub BuildGridRowA(ByVal row As Integer, ByRef labels() As String, ByVal height1 As Integer, ByVal height2 As Integer, ByVal height3 As Integer, ByVal height4 As Integer, ByVal height5 As Integer, ByRef panel As PanelLayoutHelper.PanelState)
        ' Example: for row = ConstantHashValue(1) the multiplier is zero, so baseIndex is
        ' ConstantHashValue(236). Each later row moves the block up by ConstantHashValue(7). Under
        ' default overflow checking, an extreme row raises OverflowException here rather than
        ' wrapping.
        Dim baseIndex As Integer = ConstantHashValue(236) + (row - ConstantHashValue(1)) * ConstantHashValue(7)
        ' The three per-row indices form runs of consecutive slots starting from
        ' ConstantHashValue(265), ConstantHashValue(160) and ConstantHashValue(137) plus row.
        ' Nothing checks them against the block slots, so for the rows actually used the bases
        ' have to keep these runs clear of every block.
        Dim extraIndex As Integer = row + ConstantHashValue(265)
        Dim labelIndex As Integer = row + ConstantHashValue(160)
        Dim lastIndex As Integer = row + ConstantHashValue(137)
        ' width1 differs from the other four widths, which share ConstantHashValue(338). span is
        ' the same for every button in the row.
        Dim width1 As Integer = ConstantHashValue(203)
        Dim width2 As Integer = ConstantHashValue(338)
        Dim width3 As Integer = ConstantHashValue(338)
        Dim width4 As Integer = ConstantHashValue(338)
        Dim width5 As Integer = ConstantHashValue(338)
        Dim span As Integer = ConstantHashValue(12)
        ' index4 sits at offset ConstantHashValue(12), while index2 and index3 sit at
        ' ConstantHashValue(1) and ConstantHashValue(2). For consecutive rows not to write into
        ' each other's blocks, every offset has to stay below the stride ConstantHashValue(7).
        Dim index1 As Integer = baseIndex
        Dim index2 As Integer = baseIndex + ConstantHashValue(1)
        Dim index3 As Integer = baseIndex + ConstantHashValue(2)
        Dim index4 As Integer = baseIndex + ConstantHashValue(12)
        Dim rowText As String = row.ToString()
        ' The first button's hint lists five slot numbers of this row, in order: index2, index3,
        ' index4, extraIndex and lastIndex. They are joined by GetString(167989) and wrapped in
        ' GetString(169827) and GetString(168289). Example: for row = ConstantHashValue(1), the
        ' first number is ConstantHashValue(236) + ConstantHashValue(1). Since the text comes from
        ' the computed indices, changing an index formula changes the hint as well.
        Dim hintText As String = GetString(169827) & index2.ToString() & GetString(167989) & index3.ToString() & GetString(167989) & index4.ToString() & GetString(167989) & extraIndex.ToString() & GetString(167989) & lastIndex.ToString() & GetString(168289)
        Dim caption As String
        ' The first button's caption depends on whether row is greater than ConstantHashValue(7).
        ' A row equal to it takes the else branch, and that branch's text is also the caption of
        ' the index4 and lastIndex buttons.
        If row > ConstantHashValue(7) Then
            caption = GetString(168286)
        Else
            caption = GetString(168294)
        End If
        ' The row label is stored before BeginRow, so it isn't inside the bracketed group. Its
        ' text is GetString(167989) followed by the row number, the same joining text the hint
        ' uses.
        labels(labelIndex) = panel.BuildLabelPlain(GetString(167989) & row.ToString())
        ' Every BeginRow in this module is followed by exactly one EndRow before the next
        ' BeginRow, including the calls made by the three row builders.
        panel.BeginRow()
        ' Each button's name text is GetString(168353), then the row number, then a per-column
        ' suffix, so the same column differs from row to row only by rowText. Only this first
        ' button carries a hint; the others pass an empty string.
        labels(index1) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168353) & rowText & GetString(168438), caption, ConstantHashValue(424), ConstantHashValue(425), hintText, width1, height1, span)
        labels(index2) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168353) & rowText & GetString(168711), GetString(168801), ConstantHashValue(426), ConstantHashValue(427), "", width2, height2, span)
        labels(index3) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168353) & rowText & GetString(168754), GetString(168723), ConstantHashValue(428), ConstantHashValue(429), "", width3, height3, span)
        ' The index4 and lastIndex buttons share caption GetString(168294), width4, height4 and
        ' ConstantHashValue(430). They differ in name suffix and in the number just before the
        ' hint.
        labels(index4) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168353) & rowText & GetString(168673), GetString(168294), ConstantHashValue(430), ConstantHashValue(431), "", width4, height4, span)
        labels(lastIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168353) & rowText & GetString(168517), GetString(168294), ConstantHashValue(430), ConstantHashValue(432), "", width4, height4, span)
        ' The extraIndex button is the only one using width5 and height5, so the h7 value from
        ' case 3 reaches this column alone.
        labels(extraIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168353) & rowText & GetString(168592), GetString(168683), ConstantHashValue(433), ConstantHashValue(434), "", width5, height5, span)
        panel.EndRow()
    End Sub

    ''' <summary>
    ''' Builds a row the same way as BuildGridRowA but without the extraIndex column: the label,
    ''' then five buttons, all with texts from their own GetString set.
    ''' </summary>
    Private Sub BuildGridRowB(ByVal row As Integer, ByRef labels() As String, ByVal height1 As Integer, ByVal height2 As Integer, ByVal height3 As Integer, ByVal height4 As Integer, ByVal height5 As Integer, ByRef panel As PanelLayoutHelper.PanelState)
        ' The slot formulas match BuildGridRowA's, so a given row writes the same index1 to
        ' index4, labelIndex and lastIndex slots whichever of the two builds it.
        Dim baseIndex As Integer = ConstantHashValue(236) + (row - ConstantHashValue(1)) * ConstantHashValue(7)
        Dim labelIndex As Integer = row + ConstantHashValue(160)
        Dim lastIndex As Integer = row + ConstantHashValue(137)
        Dim width1 As Integer = ConstantHashValue(203)
        Dim width2 As Integer = ConstantHashValue(338)
        Dim width3 As Integer = ConstantHashValue(338)
        Dim width4 As Integer = ConstantHashValue(338)
        Dim span As Integer = ConstantHashValue(12)
        Dim index1 As Integer = baseIndex
        Dim index2 As Integer = baseIndex + ConstantHashValue(1)
        Dim index3 As Integer = baseIndex + ConstantHashValue(2)
        Dim index4 As Integer = baseIndex + ConstantHashValue(12)
        Dim rowText As String = row.ToString()
        ' The hint lists four slot numbers: index2, index3, index4 and lastIndex. They are
        ' separated by GetString(168799), the same text that starts the row label.
        Dim hintText As String = GetString(168794) & index2.ToString() & GetString(168799) & index3.ToString() & GetString(168799) & index4.ToString() & GetString(168799) & lastIndex.ToString() & GetString(168787)
        Dim caption As String
        ' The caption switch works as in BuildGridRowA: a row greater than ConstantHashValue(7)
        ' gets GetString(168776). Otherwise it gets GetString(168790), which is also the caption
        ' of the last two buttons.
        If row > ConstantHashValue(7) Then
            caption = GetString(168776)
        Else
            caption = GetString(168790)
        End If
        labels(labelIndex) = panel.BuildLabelPlain(GetString(168799) & row.ToString())
        panel.BeginRow()
        ' The numbers after each caption match BuildGridRowA's column for column, so the two
        ' builders differ only in texts and in the missing sixth button.
        labels(index1) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168780) & rowText & GetString(168954), caption, ConstantHashValue(424), ConstantHashValue(425), hintText, width1, height1, span)
        labels(index2) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168780) & rowText & GetString(168772), GetString(168878), ConstantHashValue(426), ConstantHashValue(427), "", width2, height2, span)
        labels(index3) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168780) & rowText & GetString(168930), GetString(168896), ConstantHashValue(428), ConstantHashValue(429), "", width3, height3, span)
        labels(index4) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168780) & rowText & GetString(168899), GetString(168790), ConstantHashValue(430), ConstantHashValue(431), "", width4, height4, span)
        ' lastIndex reuses width4 and height4, which is why the header rows in case 2 give h6 to
        ' two labels.
        labels(lastIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(168780) & rowText & GetString(168865), GetString(168790), ConstantHashValue(430), ConstantHashValue(432), "", width4, height4, span)
        panel.EndRow()
    End Sub

    ''' <summary>
    ''' Builds a row with four buttons, stored only in the block slots index1 to index4, plus the
    ''' row label at labelIndex. It is used by case 5.
    ''' </summary>
    Private Sub BuildGridRowC(ByVal row As Integer, ByRef labels() As String, ByVal height1 As Integer, ByVal height2 As Integer, ByVal height3 As Integer, ByVal height4 As Integer, ByVal height5 As Integer, ByRef panel As PanelLayoutHelper.PanelState)
        ' Block and label slots follow the same formulas as the other two builders. Example: row =
        ' ConstantHashValue(8) gives baseIndex = ConstantHashValue(236) + (ConstantHashValue(8) -
        ' ConstantHashValue(1)) × ConstantHashValue(7).
        Dim baseIndex As Integer = ConstantHashValue(236) + (row - ConstantHashValue(1)) * ConstantHashValue(7)
        Dim labelIndex As Integer = row + ConstantHashValue(160)
        Dim lastIndex As Integer = row + ConstantHashValue(137)
        Dim width1 As Integer = ConstantHashValue(203)
        Dim width2 As Integer = ConstantHashValue(338)
        Dim width3 As Integer = ConstantHashValue(338)
        Dim width4 As Integer = ConstantHashValue(338)
        Dim span As Integer = ConstantHashValue(12)
        Dim index1 As Integer = baseIndex
        Dim index2 As Integer = baseIndex + ConstantHashValue(1)
        Dim index3 As Integer = baseIndex + ConstantHashValue(2)
        Dim index4 As Integer = baseIndex + ConstantHashValue(12)
        Dim rowText As String = row.ToString()
        ' The hint lists only index2, index3 and index4, separated by GetString(191495), which
        ' also starts the row label.
        Dim hintText As String = GetString(191490) & index2.ToString() & GetString(191495) & index3.ToString() & GetString(191495) & index4.ToString() & GetString(191609)
        Dim caption As String
        ' A row greater than ConstantHashValue(7) takes GetString(191604); otherwise it gets
        ' GetString(191612), which is also the index4 button's caption.
        If row > ConstantHashValue(7) Then
            caption = GetString(191604)
        Else
            caption = GetString(191612)
        End If
        labels(labelIndex) = panel.BuildLabelPlain(GetString(191495) & row.ToString())
        panel.BeginRow()
        ' The numbers after the caption differ from the other two builders: ConstantHashValue(435)
        ' here, and ConstantHashValue(436) to ConstantHashValue(441) on the buttons below.
        labels(index1) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(191606) & rowText & GetString(191562), caption, ConstantHashValue(424), ConstantHashValue(435), hintText, width1, height1, span)
        labels(index2) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(191606) & rowText & GetString(191616), GetString(191725), ConstantHashValue(436), ConstantHashValue(437), "", width2, height2, span)
        labels(index3) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(191606) & rowText & GetString(191598), GetString(191574), ConstantHashValue(438), ConstantHashValue(439), "", width3, height3, span)
        ' index4 is the last button in this row, so the header row in case 5 ends with its h6
        ' label.
        labels(index4) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(191606) & rowText & GetString(191659), GetString(191612), ConstantHashValue(440), ConstantHashValue(441), "", width4, height4, span)
        panel.EndRow()
    End Sub
End Module
