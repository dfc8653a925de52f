' Builds form page layouts as arrays of strings. BuildFormPages picks a page from procedure, sets
' helpName and lastIndex, reallocates items and fills its slots through builder calls on a
' PanelState whose state carries from call to call, so call order is part of each layout. Row
' helpers write repeated table rows into the same items array at slots derived from the row
' number, BuildNumberList yields runs of consecutive indices joined into command text, and
' InitClusterLayout fills the InStraClusType the cluster pages index by. The helpers choose each
' next block by XORing a state integer with a ConstantHashValue entry.
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

Module FormLayoutBuilder3
    ''' <summary>
    ''' procedure picks the page: the Select subtracts ConstantHashValue(2713) from it, so procedure
    ''' = ConstantHashValue(2713) + 3 builds Case 3. helpName and lastIndex are overwritten, items
    ''' is replaced by ReDim, and panel keeps every indent, position, margin and page change after
    ''' return, which is why all four are ByRef. A difference with no matching Case, such as 1, a
    ''' negative value or anything above 7, assigns nothing and leaves all outputs as the caller
    ''' passed them.
    ''' </summary>
    Public Sub BuildFormPages(ByRef procedure As Integer, ByRef helpName As String, ByRef lastIndex As Integer, ByRef items As String(), ByRef panel As PanelLayoutHelper.PanelState)
        Dim selector As Integer = procedure

        ' There is no Case 1 and no Case Else. Cases 0 and 2 share one table layout, 3 and 4 a
        ' grouped layout without row helpers, 5 and 6 a cluster layout driven by a state chain,
        ' and 7 stands alone. Within each pair the call sequence is the same and only strings,
        ' constants and the row helper differ, so an edit to one member of a pair has a
        ' counterpart at the same point in the other.
        Select Case selector - ConstantHashValue(2713)
            Case 0
                ' Every Case assigns this same help string, so helpName does not depend on which
                ' page is built; only lastIndex, items and panel vary with procedure.
                helpName = GetString(901699)
                Dim buttonHeight As Integer
                Dim keyCommand, rangeCommand, groupCommand, secondCommand, groupText As String
                Dim firstWidth, leftEdge, column1, column2, column3, column4, column5, row, nextRow As Integer
                lastIndex = ConstantHashValue(264)
                ' ReDim without Preserve discards whatever items held on entry, so every slot this
                ' case does not assign stays Nothing. The upper bound is lastIndex +
                ' ConstantHashValue(1) - 1, and each index written below, including those the row
                ' helper computes, must stay within it or the assignment throws
                ' IndexOutOfRangeException.
                ReDim items(lastIndex + ConstantHashValue(1) - 1)
                ' buttonHeight is read only by the two typed buttons below; both receive the same
                ' value, so changing it resizes both together.
                buttonHeight = ConstantHashValue(137)
                ' The visibility flag comes from comparing ConstantHashValue(1) with zero, so it
                ' follows that table entry rather than a literal True; Cases 2 to 7 pass their
                ' flag the same way, to SetPageVisibility or BeginPage.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' keyCommand is composed once and reused three times in groupCommand below;
                ' rangeCommand is composed here and composed again when handed to FormatCellRange,
                ' so the first cell's command passes through ComposeText twice.
                keyCommand = panel.ComposeText(GetString(901776), "")
                rangeCommand = panel.ComposeText(GetString(926198), "")
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(2714), ConstantHashValue(2715), panel.ComposeText(rangeCommand, ""), ConstantHashValue(116))
                ' FormatPlain entries and range buttons alternate. Each range button's type is a
                ' ConstantHashValue entry cast to Enums._RangeType, so changing that table entry
                ' changes the type here and at every other call that casts the same entry.
                items(ConstantHashValue(279)) = panel.FormatPlain(GetString(926246))
                items(ConstantHashValue(214)) = panel.BuildRangeButton(CType(ConstantHashValue(31), Enums._RangeType), GetString(926225), GetString(926211), ConstantHashValue(2153), ConstantHashValue(2716))
                items(ConstantHashValue(251)) = panel.FormatPlain(GetString(926282))
                items(ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantHashValue(173), Enums._RangeType), GetString(926386), GetString(926365), ConstantHashValue(1956), ConstantHashValue(2717))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(949906))
                ' parts receives three copies of keyCommand interleaved with four fixed strings at
                ' indices taken from ConstantHashValue; String.Concat joins the array in index
                ' order, not in the order the assignments are written.
                Dim parts As String() = New String(ConstantHashValue(6) - 1) {}
                parts(ConstantHashValue(0)) = GetString(949890)
                parts(ConstantHashValue(1)) = keyCommand
                parts(ConstantHashValue(2)) = GetString(950012)
                parts(ConstantHashValue(12)) = keyCommand
                parts(ConstantHashValue(7)) = GetString(950001)
                parts(ConstantHashValue(15)) = keyCommand
                parts(ConstantHashValue(8)) = GetString(950006)
                groupCommand = String.Concat(parts)
                ' Both typed buttons share type, caption GetString(949980), the
                ' ConstantHashValue(0) argument and buttonHeight; the first has an empty command
                ' and the second carries groupCommand, and apart from that command they differ
                ' only in their two placement constants.
                items(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(949980), ConstantHashValue(0), ConstantHashValue(2718), ConstantHashValue(2719), "", buttonHeight)
                items(ConstantHashValue(213)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(949980), ConstantHashValue(0), ConstantHashValue(2720), ConstantHashValue(2721), groupCommand, buttonHeight)
                ' Both range buttons pass ConstantHashValue(274) as their fourth argument and
                ' differ in type, strings and last constant; the second reuses caption
                ' GetString(941137), which this case also gives its last button.
                items(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(11), Enums._RangeType), GetString(941180), GetString(941155), ConstantHashValue(274), ConstantHashValue(2722))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), Enums._RangeType), GetString(941137), GetString(966045), ConstantHashValue(274), ConstantHashValue(473))
                items(ConstantHashValue(287)) = panel.FormatPlain(GetString(966037))
                firstWidth = ConstantHashValue(147)
                leftEdge = ConstantHashValue(0)
                ' Columns are cumulative. With leftEdge = ConstantHashValue(0) and firstWidth =
                ' ConstantHashValue(147), column1 = ConstantHashValue(0) + 2 ×
                ' ConstantHashValue(147); column2 then adds ConstantHashValue(17) and subtracts
                ' ConstantHashValue(88), and column3, column4 and column5 each add
                ' ConstantHashValue(17), so column5 = column2 + 3 × ConstantHashValue(17). Moving
                ' leftEdge or firstWidth shifts every later column by the same amount, and both
                ' the header labels and the row cells read these variables.
                column1 = leftEdge + firstWidth + ConstantHashValue(147)
                column2 = column1 + ConstantHashValue(17) - ConstantHashValue(88)
                column3 = column2 + ConstantHashValue(17)
                column4 = column3 + ConstantHashValue(17)
                column5 = column4 + ConstantHashValue(17)
                ' The first header row puts its left label at leftEdge and its column labels at
                ' column1 to column4; columns 2 to 4 all reuse caption GetString(966445), and no
                ' header label is placed at column5.
                items(ConstantHashValue(290)) = panel.BuildLabelSizedSimple(GetString(966133), leftEdge)
                ' Indent and Unindent bracket the header labels of each header row. Keep every Indent
                ' matched by an Unindent before the next left-edge label.
                panel.Indent()
                items(ConstantHashValue(291)) = panel.BuildLabelSizedSimple(GetString(966451), column1)
                items(ConstantHashValue(292)) = panel.BuildLabelSizedSimple(GetString(966445), column2)
                items(ConstantHashValue(293)) = panel.BuildLabelSizedSimple(GetString(966445), column3)
                items(ConstantHashValue(278)) = panel.BuildLabelSizedSimple(GetString(966445), column4)
                panel.Unindent()
                ' The second header row repeats the pattern with a distinct caption in each
                ' column, so two heading lines sit above the row runs.
                items(ConstantHashValue(295)) = panel.BuildLabelSizedSimple(GetString(966526), leftEdge)
                panel.Indent()
                items(ConstantHashValue(296)) = panel.BuildLabelSizedSimple(GetString(966515), column1)
                items(ConstantHashValue(297)) = panel.BuildLabelSizedSimple(GetString(966501), column2)
                items(ConstantHashValue(298)) = panel.BuildLabelSizedSimple(GetString(963672), column3)
                items(ConstantHashValue(299)) = panel.BuildLabelSizedSimple(GetString(957323), column4)
                panel.Unindent()
                ' Rows are built in two runs: row goes from ConstantHashValue(1) to
                ' ConstantHashValue(15), then, after the group label, nextRow goes from
                ' ConstantHashValue(8) to ConstantHashValue(67). Do…Loop While tests after the
                ' body, so each run builds at least one row even if its start exceeds its end.
                ' BuildRowSetA derives every slot from the row number, so these bounds decide
                ' which slots are written and must keep them inside items.
                row = ConstantHashValue(1)
                Do
                    ' The columns go in by value, while items and panel go by reference, so the
                    ' helper writes into this array and its Indent and Unindent act on this panel.
                    BuildRowSetA(row, items, column1, column2, column3, column4, column5, panel)
                    row = row + ConstantHashValue(1)
                Loop While row <= ConstantHashValue(15)
                ' groupText is the plain concatenation of two separately composed commands, not
                ' one composition of the joined text; it becomes the command of the label written
                ' between the two row runs.
                Dim firstCommand As String = panel.ComposeText(GetString(955545), "")
                secondCommand = panel.ComposeText(GetString(955634), "")
                groupText = firstCommand & secondCommand
                items(ConstantHashValue(301)) = panel.BuildLabelTextSimple(GetString(956025), ConstantHashValue(0), ConstantHashValue(302), groupText)
                nextRow = ConstantHashValue(8)
                Do
                    BuildRowSetA(nextRow, items, column1, column2, column3, column4, column5, panel)
                    nextRow = nextRow + ConstantHashValue(1)
                Loop While nextRow <= ConstantHashValue(67)
                ' From this MoveTo to the last button the call sequence matches Case 2 and, with
                ' other indices, the tail of Cases 5 and 6. panel carries position, indent and
                ' margins between calls, so MoveTo, SetMargins and the builder calls must keep
                ' their order.
                panel.MoveTo(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(955994))
                ' The two text labels differ only in caption and last constant; both pass
                ' ConstantHashValue(1) as the middle argument.
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(105)) = panel.BuildLabelTextBasic(GetString(956398), ConstantHashValue(1), ConstantHashValue(305))
                ' BuildLabelForIndex receives ConstantHashValue(16) and the indented BuildLabelA
                ' is then stored at items(ConstantHashValue(16)), so the label's argument and the
                ' slot written next name the same entry; edit them together.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                items(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault receives items and panel in the middle of the build, so at call
                ' time only the entries written above it are filled, and whatever it changes on
                ' panel applies to every builder call after it.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), items, panel)
                items(ConstantHashValue(106)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault is stored at ConstantHashValue(264), the value also given to
                ' lastIndex, so it lands in the slot lastIndex names. Cases 0, 2, 3, 4, 5 and 6
                ' all keep this pairing with their own lastIndex; Case 7 does not.
                items(ConstantHashValue(264)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' SetMargins runs before the titles so they are built under these margins; the
                ' footers and the buttons below each get their own SetMargins first.
                panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                ' Titles share every argument but the string; the sixth passes
                ' ConstantHashValue(1) where the other five pass ConstantHashValue(15). Every
                ' MakeTitle in this module passes ConstantHashValue(211) where every MakeFooter
                ' passes ConstantHashValue(219).
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(107)) = panel.MakeTitle(GetString(954438), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(4)) = panel.MakeTitle(GetString(954590), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(968417), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(22)) = panel.MakeTitle(GetString(968622), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(968589), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(968676))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968660), GetString(968653), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel gets a page-specific first constant, ConstantHashValue(2723) in
                ' Cases 0 and 2 and a different one in each of Cases 3 to 6, plus
                ' ConstantHashValue(85), which the MoveTo after it reuses as its second argument.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2723), items, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(173), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(338), ConstantHashValue(206))
                ' Footers reuse title strings, here GetString(954438), so a change to that string
                ' shows in both a title and a footer.
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(995002), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(112)) = panel.MakeFooter(GetString(954438), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(113)) = panel.MakeFooter(GetString(994982), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                ' These margins apply to the five buttons; every button here uses type
                ' ConstantHashValue(7) and ConstantHashValue(223) as its last argument, and only
                ' caption, text and the fourth constant vary.
                panel.SetMargins(ConstantHashValue(233), ConstantHashValue(191))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(986311), GetString(986413), ConstantHashValue(2724), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(926225), GetString(987509), ConstantHashValue(2493), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(987578), GetString(987561), ConstantHashValue(2725), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1009993), GetString(1013278), ConstantHashValue(2726), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(941137), GetString(1004526), ConstantHashValue(2727), ConstantHashValue(223))
                Return

            ' Case 2 repeats Case 0 step for step. It differs in the two ComposeText keys, the
            ' last constant of the first range button, the type, text and constant of the second
            ' range button, column spacing of ConstantHashValue(80), header slots
            ' ConstantHashValue(294) and ConstantHashValue(180), three caption strings, the first
            ' and third button constants, and rows built by BuildRowSetB instead of BuildRowSetA.
            Case 2
                Dim buttonHeight As Integer
                Dim keyCommand, rangeCommand, groupCommand, secondCommand, groupText As String
                Dim firstWidth, leftEdge, column1, column2, column3, column4, column5, row, nextRow As Integer
                helpName = GetString(901699)
                lastIndex = ConstantHashValue(264)
                ReDim items(lastIndex + ConstantHashValue(1) - 1)
                buttonHeight = ConstantHashValue(137)
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' The composed keys differ from Case 0; the parts array below builds groupCommand
                ' from keyCommand exactly as there.
                keyCommand = panel.ComposeText(GetString(1027844), "")
                rangeCommand = panel.ComposeText(GetString(1026146), "")
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(2714), ConstantHashValue(2715), panel.ComposeText(rangeCommand, ""), ConstantHashValue(116))
                items(ConstantHashValue(279)) = panel.FormatPlain(GetString(926246))
                items(ConstantHashValue(214)) = panel.BuildRangeButton(CType(ConstantHashValue(31), Enums._RangeType), GetString(926225), GetString(926211), ConstantHashValue(2153), ConstantHashValue(2728))
                items(ConstantHashValue(251)) = panel.FormatPlain(GetString(926282))
                items(ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantHashValue(158), Enums._RangeType), GetString(926386), GetString(1026223), ConstantHashValue(1956), ConstantHashValue(508))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(949906))
                Dim parts As String() = New String(ConstantHashValue(6) - 1) {}
                parts(ConstantHashValue(0)) = GetString(949890)
                parts(ConstantHashValue(1)) = keyCommand
                parts(ConstantHashValue(2)) = GetString(950012)
                parts(ConstantHashValue(12)) = keyCommand
                parts(ConstantHashValue(7)) = GetString(950001)
                parts(ConstantHashValue(15)) = keyCommand
                parts(ConstantHashValue(8)) = GetString(950006)
                groupCommand = String.Concat(parts)
                items(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(949980), ConstantHashValue(0), ConstantHashValue(2718), ConstantHashValue(2719), "", buttonHeight)
                items(ConstantHashValue(213)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(949980), ConstantHashValue(0), ConstantHashValue(2720), ConstantHashValue(2721), groupCommand, buttonHeight)
                items(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(11), Enums._RangeType), GetString(941180), GetString(941155), ConstantHashValue(274), ConstantHashValue(2722))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), Enums._RangeType), GetString(941137), GetString(966045), ConstantHashValue(274), ConstantHashValue(473))
                items(ConstantHashValue(287)) = panel.FormatPlain(GetString(966037))
                firstWidth = ConstantHashValue(147)
                leftEdge = ConstantHashValue(0)
                column1 = leftEdge + firstWidth + ConstantHashValue(147)
                column2 = column1 + ConstantHashValue(17) - ConstantHashValue(88)
                ' Columns three to five step by ConstantHashValue(80) here instead of
                ' ConstantHashValue(17), so column5 = column2 + 3 × ConstantHashValue(80); the
                ' headers and BuildRowSetB both read these variables, so they move together.
                column3 = column2 + ConstantHashValue(80)
                column4 = column3 + ConstantHashValue(80)
                column5 = column4 + ConstantHashValue(80)
                items(ConstantHashValue(290)) = panel.BuildLabelSizedSimple(GetString(966133), leftEdge)
                panel.Indent()
                items(ConstantHashValue(291)) = panel.BuildLabelSizedSimple(GetString(966451), column1)
                items(ConstantHashValue(292)) = panel.BuildLabelSizedSimple(GetString(966445), column2)
                items(ConstantHashValue(293)) = panel.BuildLabelSizedSimple(GetString(966445), column3)
                ' The fourth header slot is ConstantHashValue(294) here and ConstantHashValue(278)
                ' in Case 0; the second header row's fourth slot likewise moves from
                ' ConstantHashValue(299) to ConstantHashValue(180).
                items(ConstantHashValue(294)) = panel.BuildLabelSizedSimple(GetString(966445), column4)
                panel.Unindent()
                items(ConstantHashValue(295)) = panel.BuildLabelSizedSimple(GetString(966526), leftEdge)
                panel.Indent()
                items(ConstantHashValue(296)) = panel.BuildLabelSizedSimple(GetString(966515), column1)
                items(ConstantHashValue(297)) = panel.BuildLabelSizedSimple(GetString(966501), column2)
                items(ConstantHashValue(298)) = panel.BuildLabelSizedSimple(GetString(1026912), column3)
                items(ConstantHashValue(180)) = panel.BuildLabelSizedSimple(GetString(957323), column4)
                panel.Unindent()
                row = ConstantHashValue(1)
                Do
                    ' BuildRowSetB stores its fourth button at the row's help index rather than
                    ' inside the button block, so the set of slots written per row differs from
                    ' Case 0.
                    BuildRowSetB(row, items, column1, column2, column3, column4, column5, panel)
                    row = row + ConstantHashValue(1)
                Loop While row <= ConstantHashValue(15)
                Dim firstCommand As String = panel.ComposeText(GetString(955545), "")
                secondCommand = panel.ComposeText(GetString(955634), "")
                groupText = firstCommand & secondCommand
                items(ConstantHashValue(301)) = panel.BuildLabelTextSimple(GetString(956025), ConstantHashValue(0), ConstantHashValue(302), groupText)
                nextRow = ConstantHashValue(8)
                Do
                    BuildRowSetB(nextRow, items, column1, column2, column3, column4, column5, panel)
                    nextRow = nextRow + ConstantHashValue(1)
                Loop While nextRow <= ConstantHashValue(67)
                panel.MoveTo(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(955994))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(105)) = panel.BuildLabelTextBasic(GetString(956398), ConstantHashValue(1), ConstantHashValue(305))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                items(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), items, panel)
                items(ConstantHashValue(106)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(264)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(107)) = panel.MakeTitle(GetString(954438), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(4)) = panel.MakeTitle(GetString(954590), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1026964), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(22)) = panel.MakeTitle(GetString(1034232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(968589), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(968676))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968660), GetString(968653), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2723), items, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(173), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(338), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(995002), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(112)) = panel.MakeFooter(GetString(954438), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(113)) = panel.MakeFooter(GetString(994982), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                panel.SetMargins(ConstantHashValue(233), ConstantHashValue(191))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(986311), GetString(1032863), ConstantHashValue(2729), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(926225), GetString(987509), ConstantHashValue(2493), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(987578), GetString(987561), ConstantHashValue(2730), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1009993), GetString(1013278), ConstantHashValue(2726), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(941137), GetString(1004526), ConstantHashValue(2727), ConstantHashValue(223))
                Return

            ' Case 3 has no per-row table. It sets the page with BeginPage instead of SetPageVisibility
            ' and splits the page into groups with two SavePage calls.
            Case 3
                helpName = GetString(901699)
                ' lastIndex is ConstantHashValue(158) here, so items gets a different bound from
                ' Cases 0 and 2 and each index used below is checked against it.
                lastIndex = ConstantHashValue(158)
                ReDim items(lastIndex + ConstantHashValue(1) - 1)
                panel.BeginPage(ConstantHashValue(659), ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(1) <> 0)
                ' The first cell composes GetString(1040112) once, directly in the call, and uses
                ' its own placement constants ConstantHashValue(2731), ConstantHashValue(2732) and
                ' ConstantHashValue(245).
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(2731), ConstantHashValue(2732), panel.ComposeText(GetString(1040112), ""), ConstantHashValue(245))
                items(ConstantHashValue(279)) = panel.FormatPlain(GetString(926246))
                items(ConstantHashValue(214)) = panel.BuildRangeButton(CType(ConstantHashValue(31), Enums._RangeType), GetString(926225), GetString(926211), ConstantHashValue(2153), ConstantHashValue(2728))
                items(ConstantHashValue(251)) = panel.FormatPlain(GetString(926282))
                items(ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantHashValue(158), Enums._RangeType), GetString(926386), GetString(1026223), ConstantHashValue(1956), ConstantHashValue(508))
                items(ConstantHashValue(36)) = panel.FormatPlain(GetString(1040196))
                ' BuildToolButtonBasic takes only a type; both tool buttons in this case use
                ' ConstantHashValue(8), and each follows a FormatPlain entry.
                items(ConstantHashValue(10)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
                ' The two range buttons after the tool button share type ConstantHashValue(177)
                ' and differ in strings and constants; the entry after them uses FormatRaw rather
                ' than FormatPlain.
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1040320), GetString(1038376), ConstantHashValue(178), ConstantHashValue(2733))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1038425), GetString(1038403), ConstantHashValue(181), ConstantHashValue(513))
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1038479))
                items(ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantHashValue(360), Enums._RangeType), GetString(1038673), GetString(1038735), ConstantHashValue(181), ConstantHashValue(514))
                items(ConstantHashValue(190)) = panel.FormatPlain(GetString(1038852))
                items(ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), GetString(1039300), GetString(1062182), ConstantHashValue(194), ConstantHashValue(515))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1062172), GetString(1062248), ConstantHashValue(187), ConstantHashValue(516))
                ' The lower block starts at MoveTo(ConstantHashValue(206),
                ' ConstantHashValue(206)); Cases 0 and 2 move to ConstantHashValue(303) instead,
                ' after their row tables.
                panel.MoveTo(ConstantHashValue(206), ConstantHashValue(206))
                items(ConstantHashValue(28)) = panel.FormatPlain(GetString(955994))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                items(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                ' No LayoutDefault call comes between the indented label and these entries, unlike
                ' Cases 0 and 2; slots ConstantHashValue(208) and ConstantHashValue(209) are
                ' filled by the same calls that fill ConstantHashValue(106) and
                ' ConstantHashValue(98) there.
                items(ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(105)) = panel.TextHeadingC()
                ' Seven titles; each title string reappears among the footers or button captions
                ' below, so the three groups stay in step when a string changes.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1062232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1062320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(98)) = panel.MakeTitle(GetString(1062318), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1062281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1062286), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(213)) = panel.MakeTitle(GetString(1062360), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(215)) = panel.FormatPlain(GetString(968676))
                ' BuildSpacedButtonSimple replaces the BuildFullButtonHeight of Cases 0 and 2: it
                ' takes GetString(968653) and an empty string, then ConstantHashValue(216) ahead
                ' of the three constants the other call also passes.
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968653), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel uses ConstantHashValue(2734) in this case, and the MoveTo after it
                ' passes ConstantHashValue(218) as its first argument where Cases 0 and 2 pass
                ' ConstantHashValue(173).
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2734), items, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' The first SavePage comes after the heading, so titles, spaced button and heading
                ' fall before it and the footers after it.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1062232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeFooter(GetString(1062281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(118)) = panel.MakeFooter(GetString(1062320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(45)) = panel.MakeFooter(GetString(1062318), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(108)) = panel.MakeFooter(GetString(1062286), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(114)) = panel.MakeFooter(GetString(1062553), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                ' The second SavePage follows the footers; the eight buttons after it are not
                ' followed by another SavePage before Return.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(173), ConstantHashValue(85))
                ' Each of the eight buttons uses type ConstantHashValue(7) and
                ' ConstantHashValue(223) last; the captions reuse title strings, and the last
                ' button's text GetString(1062553) is also the string of the last footer.
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(986311), GetString(1032863), ConstantHashValue(2729), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(926225), GetString(987509), ConstantHashValue(2493), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(954435), GetString(987561), ConstantHashValue(2730), ConstantHashValue(223))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062320), GetString(1062826), ConstantHashValue(2735), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062318), GetString(1061282), ConstantHashValue(2736), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062281), GetString(1061339), ConstantHashValue(1102), ConstantHashValue(223))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062286), GetString(1061390), ConstantHashValue(874), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062360), GetString(1062553), ConstantHashValue(859), ConstantHashValue(223))
                Return

            ' Case 4 mirrors Case 3. It differs in the first range button's last constant
            ' ConstantHashValue(2737), the second range button (type ConstantHashValue(173), as in
            ' Case 0), the button at slot ConstantHashValue(2), LayoutPanel's
            ' ConstantHashValue(2738), the first button's text and constant, and
            ' GetString(1052021) in place of GetString(1062286) for one title, one footer and one
            ' button.
            Case 4
                helpName = GetString(901699)
                lastIndex = ConstantHashValue(158)
                ReDim items(lastIndex + ConstantHashValue(1) - 1)
                panel.BeginPage(ConstantHashValue(659), ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(2731), ConstantHashValue(2732), panel.ComposeText(GetString(1040112), ""), ConstantHashValue(245))
                items(ConstantHashValue(279)) = panel.FormatPlain(GetString(926246))
                items(ConstantHashValue(214)) = panel.BuildRangeButton(CType(ConstantHashValue(31), Enums._RangeType), GetString(926225), GetString(926211), ConstantHashValue(2153), ConstantHashValue(2737))
                items(ConstantHashValue(251)) = panel.FormatPlain(GetString(926282))
                items(ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantHashValue(173), Enums._RangeType), GetString(926386), GetString(926365), ConstantHashValue(1956), ConstantHashValue(2717))
                items(ConstantHashValue(36)) = panel.FormatPlain(GetString(1040196))
                items(ConstantHashValue(10)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1040320), GetString(1038376), ConstantHashValue(178), ConstantHashValue(2733))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), Enums._RangeType), GetString(1038425), GetString(1038403), ConstantHashValue(181), ConstantHashValue(513))
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1038479))
                items(ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantHashValue(360), Enums._RangeType), GetString(1038673), GetString(1038735), ConstantHashValue(181), ConstantHashValue(514))
                items(ConstantHashValue(190)) = panel.FormatPlain(GetString(1038852))
                ' The range button at slot ConstantHashValue(2) takes type ConstantHashValue(92)
                ' and strings GetString(1051700) and GetString(1051726) where Case 3 uses type
                ' ConstantHashValue(19), and Case 4 places no tool button at slot
                ' ConstantHashValue(191).
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), GetString(1051700), GetString(1051726), ConstantHashValue(194), ConstantHashValue(517))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1062172), GetString(1062248), ConstantHashValue(187), ConstantHashValue(516))
                panel.MoveTo(ConstantHashValue(206), ConstantHashValue(206))
                items(ConstantHashValue(28)) = panel.FormatPlain(GetString(955994))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                items(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1062232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1062320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(98)) = panel.MakeTitle(GetString(1062318), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1062281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1052021), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(213)) = panel.MakeTitle(GetString(1062360), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(215)) = panel.FormatPlain(GetString(968676))
                items(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968653), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel uses ConstantHashValue(2738) here; the two SavePage calls then split
                ' titles from footers as in Case 3.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2738), items, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1062232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(111)) = panel.MakeFooter(GetString(1062281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(118)) = panel.MakeFooter(GetString(1062320), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(45)) = panel.MakeFooter(GetString(1062318), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(108)) = panel.MakeFooter(GetString(1052021), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(114)) = panel.MakeFooter(GetString(1062553), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(173), ConstantHashValue(85))
                ' The first button takes GetString(1056184) and ConstantHashValue(1464) where Case
                ' 3 has GetString(1032863) and ConstantHashValue(2729); the others match Case 3
                ' except the one carrying GetString(1052021).
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(986311), GetString(1056184), ConstantHashValue(1464), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(926225), GetString(987509), ConstantHashValue(2493), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(954435), GetString(987561), ConstantHashValue(2730), ConstantHashValue(223))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062320), GetString(1062826), ConstantHashValue(2735), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062318), GetString(1061282), ConstantHashValue(2736), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062281), GetString(1061339), ConstantHashValue(1102), ConstantHashValue(223))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1052021), GetString(1056745), ConstantHashValue(2739), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062360), GetString(1062553), ConstantHashValue(859), ConstantHashValue(223))
                Return

            ' Case 5 runs as a chain of blocks inside one Select. Entry jumps to ResetA, which
            ' seeds stateA with ConstantHashValue(88); StepA XORs stateA with
            ' ConstantHashValue(62) and runs the block whose label matches, and each block stores
            ' the next raw value and jumps back. A result matching no label falls past End Select
            ' into ResetA and restarts the chain, and only the block ending in Return leaves it.
            Case 5
                ' cluster is filled by InitClusterLayout inside the chain; every block that
                ' indexes items through a cluster field, and every BuildClusterRow call, depends
                ' on that block having run first.
                Dim cluster As PassStructures.InStraClusType
                ' These strings are shared between blocks: each is built in one block and read in
                ' another, so the chain must build a string before any block that reads it, for
                ' example mhText before mhCommand and partA to partC before combinedText.
                Dim keyHeadList, keyLabelList, rowHeadList, keyCombined, baseText, zoomText As String
                Dim partA, partB, partC, combinedText As String
                Dim mhLabelList, mhHeadList, mhText, mhCommand As String
                Dim chLabelList, chPrefix, chHeadList, chText, chCommand, chLabelCommand As String
                Dim phLabelList, phHeadList, phText, phCommand As String
                Dim setList, snList, phList, khList, mhList, chList, listCommand As String
                Dim optionText, optionCommand, rowPrefix, keyPrefix As String
                ' frameWidth is fixed alongside BeginPage and feeds rangeOffset; labelWidth places
                ' the two positioned labels; buttonOffset and rangeOffset size the typed and
                ' indented range buttons of several blocks.
                Dim frameWidth, labelWidth, buttonOffset, rangeOffset, firstRow, nextRow As Integer
                Dim stateA As Integer
                helpName = GetString(901699)
                GoTo ResetA
StepA:
                ' The XOR decodes every literal written to stateA: a block's literal XOR
                ' ConstantHashValue(62) equals the Case label of the block run next, so
                ' renumbering a label means changing every literal that leads to it.
                stateA = stateA Xor ConstantHashValue(62)
                Select Case stateA
                    ' ReDim here discards the caller's items, so no block may write items before
                    ' this one runs. keyHeadList is BuildNumberList(ConstantHashValue(67),
                    ' cluster.iKh), the run of indices after cluster.iKh, read later by partA and
                    ' partB.
                    Case 171
                        lastIndex = ConstantHashValue(136)
                        ReDim items(lastIndex + ConstantHashValue(1) - 1)
                        InitClusterLayout(cluster)
                        keyHeadList = BuildNumberList(ConstantHashValue(67), cluster.iKh)
                        stateA = 29
                        GoTo StepA
                    Case 172
                        ' The second header row is written at each cluster base +
                        ' ConstantHashValue(68): the left label at cluster.L0 outside the bracket,
                        ' then, after Indent, labels at cluster.L1 and cluster.L3. This block
                        ' opens an Indent without closing it.
                        items(cluster.iSetLb + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(966526), cluster.L0)
                        panel.Indent()
                        items(cluster.iSN + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(966515), cluster.L1)
                        items(cluster.iRh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1056715), cluster.L3)
                        stateA = 1
                        GoTo StepA
                    Case 173
                        ' mhCommand joins mhHeadList, separator GetString(1054856) and mhText, all
                        ' built in block 180. The range button after Indent reads rangeOffset and
                        ' the typed button buttonOffset, so block 187 must run before this one;
                        ' the Indent opened here stays open when the block ends.
                        mhCommand = panel.ComposeText(mhHeadList & GetString(1054856) & mhText, "")
                        items(ConstantHashValue(19)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1055535), ConstantHashValue(0), ConstantHashValue(1892), ConstantHashValue(491), mhCommand, buttonOffset)
                        panel.Indent()
                        items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(41), Enums._RangeType), GetString(1055683), GetString(1053886), ConstantHashValue(274), ConstantHashValue(510), "", ConstantHashValue(0), rangeOffset, ConstantHashValue(12))
                        stateA = 10
                        GoTo StepA
                    Case 174
                        ' rowPrefix and keyPrefix put the same prefix P = GetString(1053844) ahead
                        ' of rowHeadList R and keyCombined K. zoomText is then K & R &
                        ' GetString(1054022) & ComposeText(P & R & GetString(1054085) & P & K), so
                        ' rowHeadList and keyCombined from block 175 must exist before this block.
                        items(ConstantHashValue(356)) = panel.FormatRaw(GetString(1053857))
                        rowPrefix = GetString(1053844) & rowHeadList
                        keyPrefix = GetString(1053844) & keyCombined
                        zoomText = keyCombined & rowHeadList & GetString(1054022) & panel.ComposeText(rowPrefix & GetString(1054085) & keyPrefix, "")
                        stateA = 8
                        GoTo StepA
                    Case 175
                        ' headList starts at cluster.iKh + ConstantHashValue(67) and uses count
                        ' ConstantHashValue(2), unlike keyHeadList, which starts at cluster.iKh
                        ' itself. keyCombined puts headList ahead of keyLabelList, and rowHeadList
                        ' covers ConstantHashValue(68) as count after cluster.iRh.
                        Dim headList As String = BuildNumberList(ConstantHashValue(2), cluster.iKh + ConstantHashValue(67))
                        keyLabelList = BuildNumberList(ConstantHashValue(1), cluster.iKhLb)
                        rowHeadList = BuildNumberList(ConstantHashValue(68), cluster.iRh)
                        keyCombined = headList & keyLabelList
                        frameWidth = ConstantHashValue(1105)
                        ' BeginPage takes frameWidth, which block 187 reuses for rangeOffset;
                        ' baseText is read by block 178 for the first cell's command.
                        panel.BeginPage(frameWidth, ConstantHashValue(160), ConstantHashValue(161), ConstantHashValue(1) <> 0)
                        baseText = GetString(1054202)
                        stateA = 0
                        GoTo StepA
                    Case 176
                        ' chPrefix is the empty string set in block 184, so chLabelCommand is in
                        ' effect ComposeText(chHeadList & GetString(1054388)); chCommand, built
                        ' here, is consumed by the typed button of block 183.
                        chText = GetString(1054216) & chLabelList
                        chCommand = panel.ComposeText(chHeadList & GetString(1054856) & chText, "")
                        chLabelCommand = panel.ComposeText(chPrefix & chHeadList & GetString(1054388), "")
                        items(ConstantHashValue(111)) = panel.BuildLabelTextSimple(GetString(1054516), ConstantHashValue(0), ConstantHashValue(475), chLabelCommand)
                        stateA = 5
                        GoTo StepA
                    Case 177
                        ' phCommand follows the same pattern as mhCommand: head list, separator
                        ' GetString(1054856), then phText from block 185. This block also opens an
                        ' Indent and leaves it open.
                        phCommand = panel.ComposeText(phHeadList & GetString(1054856) & phText, "")
                        items(ConstantHashValue(23)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1052855), ConstantHashValue(0), ConstantHashValue(1892), ConstantHashValue(2745), phCommand, buttonOffset)
                        panel.Indent()
                        items(ConstantHashValue(7)) = panel.BuildRangeButtonText(CType(ConstantHashValue(92), Enums._RangeType), GetString(1052907), GetString(1051726), ConstantHashValue(194), ConstantHashValue(2746), "", ConstantHashValue(0), rangeOffset, ConstantHashValue(12))
                        stateA = 12
                        GoTo StepA
                    Case 178
                        ' The first cell's command is baseText and optionText joined by
                        ' GetString(1054085) and composed once. labelWidth set here places the two
                        ' positioned labels of block 188, so this block must run before that one.
                        optionText = GetString(1052947)
                        optionCommand = panel.ComposeText(baseText & GetString(1054085) & optionText, "")
                        items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(2714), ConstantHashValue(2740), optionCommand, ConstantHashValue(309))
                        labelWidth = ConstantHashValue(765)
                        stateA = 14
                        GoTo StepA
                    Case 179
                        ' The second header row continues at base + ConstantHashValue(68); iKh
                        ' shares position cluster.L3 with iRh, while iPh, iMh and iCh use L2, L4
                        ' and L5.
                        items(cluster.iKh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053183), cluster.L3)
                        items(cluster.iPh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053364), cluster.L2)
                        items(cluster.iMh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053348), cluster.L4)
                        items(cluster.iCh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053431), cluster.L5)
                        stateA = 13
                        GoTo StepA
                    Case 180
                        ' mhLabelList starts after cluster.iMhLb with count ConstantHashValue(1),
                        ' mhHeadList after cluster.iMh with count ConstantHashValue(67), and
                        ' mhText prefixes the label list with GetString(1053487).
                        items(ConstantHashValue(198)) = panel.FormatRaw(GetString(1053391))
                        mhLabelList = BuildNumberList(ConstantHashValue(1), cluster.iMhLb)
                        mhHeadList = BuildNumberList(ConstantHashValue(67), cluster.iMh)
                        mhText = GetString(1053487) & mhLabelList
                        stateA = 31
                        GoTo StepA
                    Case 181
                        ' The first header row starts here at base + ConstantHashValue(26). The
                        ' next state comes from ConstantHashValue(67), not a literal, so the block
                        ' reached from here is that table entry XOR ConstantHashValue(62).
                        panel.Indent()
                        items(cluster.iSN + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(966451), cluster.L1)
                        items(cluster.iRh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1053470), cluster.L3)
                        items(cluster.iKh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1053560), cluster.L3)
                        stateA = ConstantHashValue(67)
                        GoTo StepA
                    Case 182
                        ' combinedText joins keyCombined, rowHeadList and GetString(1054022) with
                        ' the composed concatenation of partA, partB and partC, each pair
                        ' separated by GetString(1054085). Its typed button uses buttonOffset +
                        ' ConstantHashValue(160), where block 186 adds ConstantHashValue(265) and
                        ' blocks 173, 177 and 183 use buttonOffset alone.
                        Dim partList As String() = New String(ConstantHashValue(15) - 1) {}
                        partList(ConstantHashValue(0)) = partA
                        partList(ConstantHashValue(1)) = GetString(1054085)
                        partList(ConstantHashValue(2)) = partB
                        partList(ConstantHashValue(12)) = GetString(1054085)
                        partList(ConstantHashValue(7)) = partC
                        combinedText = keyCombined & rowHeadList & GetString(1054022) & panel.ComposeText(String.Concat(partList), "")
                        items(ConstantHashValue(213)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1053507), ConstantHashValue(0), ConstantHashValue(2453), ConstantHashValue(2741), combinedText, buttonOffset + ConstantHashValue(160))
                        items(ConstantHashValue(108)) = panel.BuildRangeButton(CType(ConstantHashValue(11), Enums._RangeType), GetString(1053603), GetString(966045), ConstantHashValue(274), ConstantHashValue(2742))
                        items(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(11), Enums._RangeType), GetString(1053574), GetString(1053886), ConstantHashValue(274), ConstantHashValue(2743))
                        stateA = 6
                        GoTo StepA
                    Case 183
                        ' The typed button carries chCommand from block 176. The Indent and
                        ' Unindent in this block enclose only its range button, so it leaves the
                        ' open-bracket count unchanged.
                        items(ConstantHashValue(21)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1053668), ConstantHashValue(0), ConstantHashValue(1892), ConstantHashValue(488), chCommand, buttonOffset)
                        panel.Indent()
                        items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(104), Enums._RangeType), GetString(1076423), GetString(1051726), ConstantHashValue(194), ConstantHashValue(2744), "", ConstantHashValue(0), rangeOffset, ConstantHashValue(12))
                        panel.Unindent()
                        stateA = 11
                        GoTo StepA
                    Case 184
                        ' Across the chain, the Indent calls of blocks 172, 173, 177 and 181 are
                        ' matched by the Unindent calls of blocks 184, 189, 190 and 191, one to
                        ' one by count; adding or removing one needs a partner.
                        panel.Unindent()
                        chLabelList = BuildNumberList(ConstantHashValue(1), cluster.iChLb)
                        chPrefix = ""
                        chHeadList = BuildNumberList(ConstantHashValue(67), cluster.iCh)
                        stateA = 2
                        GoTo StepA
                    Case 185
                        ' phLabelList and phHeadList use the same counts as the mh lists,
                        ' ConstantHashValue(1) and ConstantHashValue(67), from the iPhLb and iPh
                        ' bases; phText prefixes the label list with GetString(1076687).
                        items(ConstantHashValue(251)) = panel.FormatPlain(GetString(1076633))
                        phLabelList = BuildNumberList(ConstantHashValue(1), cluster.iPhLb)
                        phHeadList = BuildNumberList(ConstantHashValue(67), cluster.iPh)
                        phText = GetString(1076687) & phLabelList
                        stateA = 3
                        GoTo StepA
                    Case 186
                        ' The typed button carries zoomText from block 174. partA to partC mix
                        ' rowHeadList, keyHeadList, keyCombined and keyLabelList, so blocks 171
                        ' and 175 must already have run.
                        items(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1053507), ConstantHashValue(0), ConstantHashValue(2686), ConstantHashValue(489), zoomText, buttonOffset + ConstantHashValue(265))
                        partA = GetString(1074564) & rowHeadList & keyHeadList
                        partB = GetString(1074676) & keyHeadList & keyCombined
                        partC = GetString(1074652) & rowHeadList & keyLabelList
                        stateA = 4
                        GoTo StepA
                    Case 187
                        ' buttonOffset and rangeOffset are set once here and read by blocks 173,
                        ' 177, 182, 183 and 186; rangeOffset = frameWidth + ConstantHashValue(37)
                        ' needs block 175 first.
                        items(ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantHashValue(173), Enums._RangeType), GetString(926386), GetString(926365), ConstantHashValue(1956), ConstantHashValue(2717))
                        items(ConstantHashValue(273)) = panel.FormatPlain(GetString(949906))
                        buttonOffset = ConstantHashValue(149)
                        rangeOffset = frameWidth + ConstantHashValue(37)
                        stateA = 28
                        GoTo StepA
                    Case 188
                        ' Both positioned labels use labelWidth from block 178 and differ in
                        ' caption and in ConstantHashValue(161) against ConstantHashValue(68) as
                        ' the third argument.
                        items(ConstantHashValue(164)) = panel.BuildLabelPositioned(GetString(1074698), labelWidth, ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                        items(ConstantHashValue(166)) = panel.BuildLabelPositioned(GetString(1074781), labelWidth, ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                        items(ConstantHashValue(279)) = panel.FormatPlain(GetString(1074936))
                        items(ConstantHashValue(214)) = panel.BuildRangeButton(CType(ConstantHashValue(31), Enums._RangeType), GetString(926225), GetString(926211), ConstantHashValue(2153), ConstantHashValue(2716))
                        stateA = 9
                        GoTo StepA
                    Case 189
                        ' The first header row ends with iPh, iMh and iCh at L2, L4 and L5, and
                        ' the Unindent closes the bracket opened in block 181.
                        items(cluster.iPh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1074887), cluster.L2)
                        items(cluster.iMh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1074971), cluster.L4)
                        items(cluster.iCh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1074956), cluster.L5)
                        panel.Unindent()
                        stateA = 30
                        GoTo StepA
                    Case 190
                        ' After the Unindent, the set label of the first header row goes at
                        ' cluster.L0 outside any bracket, between the range button of type
                        ' ConstantHashValue(111) and the row labels of block 181.
                        panel.Unindent()
                        items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1062172), GetString(1062248), ConstantHashValue(187), ConstantHashValue(2747))
                        items(ConstantHashValue(272)) = panel.FormatPlain(GetString(1075110))
                        items(cluster.iSetLb + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(966133), cluster.L0)
                        stateA = 7
                        GoTo StepA
                    Case 191
                        ' Last block of the chain: it closes the remaining open bracket, builds
                        ' cluster rows in two runs around the list label, then the lower block,
                        ' titles, footers and buttons, and leaves through Return.
                        panel.Unindent()
                        ' BuildClusterRow reads every index base from cluster, so these runs must
                        ' come after InitClusterLayout; like Cases 0 and 2 the runs go from
                        ' ConstantHashValue(1) to ConstantHashValue(15) and from
                        ' ConstantHashValue(8) to ConstantHashValue(67).
                        firstRow = ConstantHashValue(1)
                        Do
                            BuildClusterRow(firstRow, items, cluster, panel)
                            firstRow = firstRow + ConstantHashValue(1)
                        Loop While firstRow <= ConstantHashValue(15)
                        ' Six lists each use count ConstantHashValue(4) and start at a base +
                        ' ConstantHashValue(15) for the set, iSN, iPh, iKh, iMh and iCh slots;
                        ' listParts then holds them with the closing string GetString(1073192).
                        setList = BuildNumberList(ConstantHashValue(4), cluster.iSetLb + ConstantHashValue(15))
                        snList = BuildNumberList(ConstantHashValue(4), cluster.iSN + ConstantHashValue(15))
                        phList = BuildNumberList(ConstantHashValue(4), cluster.iPh + ConstantHashValue(15))
                        BuildNumberList(ConstantHashValue(4), cluster.iRh + ConstantHashValue(15))
                        khList = BuildNumberList(ConstantHashValue(4), cluster.iKh + ConstantHashValue(15))
                        mhList = BuildNumberList(ConstantHashValue(4), cluster.iMh + ConstantHashValue(15))
                        chList = BuildNumberList(ConstantHashValue(4), cluster.iCh + ConstantHashValue(15))
                        Dim listParts As String() = New String(ConstantHashValue(6) - 1) {}
                        listParts(ConstantHashValue(0)) = setList
                        listParts(ConstantHashValue(1)) = snList
                        listParts(ConstantHashValue(2)) = phList
                        listParts(ConstantHashValue(12)) = khList
                        listParts(ConstantHashValue(7)) = mhList
                        listParts(ConstantHashValue(15)) = chList
                        listParts(ConstantHashValue(8)) = GetString(1073192)
                        ' listParts elements left Nothing are skipped by String.Concat. The result
                        ' is passed through ComposeText before it becomes the label command.
                        listCommand = panel.ComposeText(String.Concat(listParts), "")
                        items(ConstantHashValue(631)) = panel.BuildLabelTextSimple(GetString(956025), ConstantHashValue(0), ConstantHashValue(302), listCommand)
                        nextRow = ConstantHashValue(8)
                        Do
                            BuildClusterRow(nextRow, items, cluster, panel)
                            nextRow = nextRow + ConstantHashValue(1)
                        Loop While nextRow <= ConstantHashValue(67)
                        ' The lower block repeats the call order of Cases 0 and 2, with
                        ' FormatDefault at slot ConstantHashValue(136), matching this case's
                        ' lastIndex, and TextHeadingC at ConstantHashValue(278).
                        panel.MoveTo(ConstantHashValue(303), ConstantHashValue(206))
                        items(ConstantHashValue(304)) = panel.FormatPlain(GetString(955994))
                        items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                        items(ConstantHashValue(105)) = panel.BuildLabelTextBasic(GetString(956398), ConstantHashValue(1), ConstantHashValue(305))
                        items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                        panel.Indent()
                        items(ConstantHashValue(16)) = panel.BuildLabelA()
                        panel.Unindent()
                        items(ConstantHashValue(106)) = panel.BuildLabelA()
                        items(ConstantHashValue(98)) = panel.BuildLabelC()
                        items(ConstantHashValue(136)) = panel.FormatDefault()
                        items(ConstantHashValue(27)) = panel.BuildLabelB()
                        items(ConstantHashValue(278)) = panel.TextHeadingC()
                        panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                        ' SavePage comes after SetMargins and before the titles here, whereas
                        ' Cases 3 and 4 save after the heading.
                        panel.SavePage()
                        items(ConstantHashValue(65)) = panel.MakeTitle(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(20)) = panel.MakeTitle(GetString(1073725), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(644)) = panel.MakeTitle(GetString(1078841), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1078833), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(9)) = panel.MakeTitle(GetString(1078810), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1078802), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(22)) = panel.MakeTitle(GetString(1078799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1052021), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(107)) = panel.MakeTitle(GetString(954438), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1068343), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(395)) = panel.FormatPlain(GetString(968676))
                        items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968660), GetString(968653), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                        ' LayoutPanel uses ConstantHashValue(2748) in this case; the footers after
                        ' it run under SetMargins(ConstantHashValue(206), ConstantHashValue(206)).
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(2748), items, panel, ConstantHashValue(85))
                        panel.MoveTo(ConstantHashValue(173), ConstantHashValue(85))
                        items(ConstantHashValue(64)) = panel.TextHeadingE()
                        panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                        items(ConstantHashValue(112)) = panel.MakeFooter(GetString(1062232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(41)) = panel.MakeFooter(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(10)) = panel.MakeFooter(GetString(1078810), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(113)) = panel.MakeFooter(GetString(1067275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(114)) = panel.MakeFooter(GetString(1052021), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(119)) = panel.MakeFooter(GetString(1067630), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                        ' Nine buttons follow under these margins, all of type
                        ' ConstantHashValue(7) with ConstantHashValue(223) last; several go to
                        ' slots such as ConstantHashValue(1009) and ConstantHashValue(1146), which
                        ' must fall within the bound derived from lastIndex.
                        panel.SetMargins(ConstantHashValue(206), ConstantHashValue(116))
                        items(ConstantHashValue(1009)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1066169), GetString(1066269), ConstantHashValue(2724), ConstantHashValue(223))
                        items(ConstantHashValue(1146)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062232), GetString(1066515), ConstantHashValue(2493), ConstantHashValue(223))
                        items(ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(954435), GetString(987561), ConstantHashValue(2725), ConstantHashValue(223))
                        items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1078810), GetString(1066891), ConstantHashValue(2688), ConstantHashValue(223))
                        items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1067275), GetString(1065177), ConstantHashValue(2693), ConstantHashValue(223))
                        items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1065330), GetString(1065400), ConstantHashValue(2694), ConstantHashValue(223))
                        items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1067630), GetString(1065592), ConstantHashValue(379), ConstantHashValue(223))
                        items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062320), GetString(1062826), ConstantHashValue(2749), ConstantHashValue(223))
                        items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1078841), GetString(1065655), ConstantHashValue(2750), ConstantHashValue(223))
                        Return
                End Select
' ResetA is both the entry point and the landing place for an unmatched state, so the chain always
' begins again from ConstantHashValue(88).
ResetA:
                stateA = ConstantHashValue(88)
                GoTo StepA

            ' Case 6 has the chain shape of Case 5 with its own stateB, XOR key
            ' ConstantHashValue(636) and negative labels. Its seed and one transition come from
            ' ShapeFrm2.ComputeSelectorCode, so that function's results are part of the control
            ' flow here. Content differs in several captions, range types ConstantHashValue(10)
            ' and ConstantHashValue(203), a tool button at slot ConstantHashValue(6), rows built
            ' by BuildClusterRowAlt, and some title, footer and button strings.
            Case 6
                Dim cluster As PassStructures.InStraClusType
                Dim keyHeadList, keyLabelList, rowHeadList, keyCombined, baseText, zoomText As String
                Dim partA, partB, partC, combinedText As String
                Dim mhLabelList, mhHeadList, mhText, mhCommand As String
                Dim chLabelList, chPrefix, chHeadList, chText, chCommand, chLabelCommand As String
                Dim phLabelList, phHeadList, phText, phCommand As String
                Dim setList, snList, phList, khList, mhList, chList, listCommand As String
                Dim optionText, optionCommand, rowPrefix, keyPrefix As String
                Dim frameWidth, labelWidth, buttonOffset, rangeOffset, firstRow, nextRow As Integer
                Dim stateB As Integer
                helpName = GetString(901699)
                GoTo ResetB
StepB:
                ' As in Case 5, a literal written to stateB XOR ConstantHashValue(636) gives the
                ' label of the next block, and an unmatched value falls through End Select into
                ' ResetB.
                stateB = stateB Xor ConstantHashValue(636)
                Select Case stateB
                    Case -176
                        mhCommand = panel.ComposeText(mhHeadList & GetString(1054856) & mhText, "")
                        items(ConstantHashValue(19)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1055535), ConstantHashValue(0), ConstantHashValue(1892), ConstantHashValue(491), mhCommand, buttonOffset)
                        panel.Indent()
                        items(ConstantHashValue(25)) = panel.BuildRangeButtonText(CType(ConstantHashValue(41), Enums._RangeType), GetString(1055683), GetString(1053886), ConstantHashValue(274), ConstantHashValue(510), "", ConstantHashValue(0), rangeOffset, ConstantHashValue(12))
                        ' The next state comes from ShapeFrm2.ComputeSelectorCode(122), so the
                        ' block run after this one is that function's result XOR
                        ' ConstantHashValue(636).
                        stateB = ShapeFrm2.ComputeSelectorCode(122)
                        GoTo StepB
                    Case -175
                        items(ConstantHashValue(164)) = panel.BuildLabelPositioned(GetString(1074698), labelWidth, ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                        items(ConstantHashValue(166)) = panel.BuildLabelPositioned(GetString(1074781), labelWidth, ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                        items(ConstantHashValue(279)) = panel.FormatPlain(GetString(1074936))
                        items(ConstantHashValue(214)) = panel.BuildRangeButton(CType(ConstantHashValue(31), Enums._RangeType), GetString(926225), GetString(926211), ConstantHashValue(2153), ConstantHashValue(2751))
                        stateB = -25
                        GoTo StepB
                    Case -174
                        ' The header rows are split across blocks differently from Case 5: this
                        ' block opens the first row at base + ConstantHashValue(26) and its
                        ' Indent, and block -157 writes the rest of that row without closing it.
                        items(cluster.iSetLb + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(966133), cluster.L0)
                        panel.Indent()
                        items(cluster.iSN + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(966451), cluster.L1)
                        items(cluster.iRh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1053470), cluster.L3)
                        stateB = -45
                        GoTo StepB
                    Case -173
                        items(ConstantHashValue(356)) = panel.FormatRaw(GetString(1053857))
                        rowPrefix = GetString(1053844) & rowHeadList
                        keyPrefix = GetString(1053844) & keyCombined
                        zoomText = keyCombined & rowHeadList & GetString(1054022) & panel.ComposeText(rowPrefix & GetString(1054085) & keyPrefix, "")
                        stateB = -21
                        GoTo StepB
                    Case -172
                        optionText = GetString(1052947)
                        optionCommand = panel.ComposeText(baseText & GetString(1054085) & optionText, "")
                        items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(2714), ConstantHashValue(2740), optionCommand, ConstantHashValue(309))
                        labelWidth = ConstantHashValue(765)
                        stateB = -31
                        GoTo StepB
                    ' The Unindent here closes the first header row's bracket before the second
                    ' row's set label at L0; the Indent after it is closed in block -156.
                    Case -171
                        panel.Unindent()
                        items(cluster.iSetLb + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(966526), cluster.L0)
                        panel.Indent()
                        items(cluster.iSN + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(966515), cluster.L1)
                        stateB = -47
                        GoTo StepB
                    Case -170
                        panel.Unindent()
                        chLabelList = BuildNumberList(ConstantHashValue(1), cluster.iChLb)
                        chPrefix = ""
                        chHeadList = BuildNumberList(ConstantHashValue(67), cluster.iCh)
                        stateB = -22
                        GoTo StepB
                    Case -169
                        ' The second range button takes type ConstantHashValue(10) and constant
                        ' ConstantHashValue(2752) where Case 5 uses ConstantHashValue(173) and
                        ' ConstantHashValue(2717).
                        items(ConstantHashValue(248)) = panel.BuildRangeButton(CType(ConstantHashValue(10), Enums._RangeType), GetString(926386), GetString(926365), ConstantHashValue(1956), ConstantHashValue(2752))
                        items(ConstantHashValue(273)) = panel.FormatPlain(GetString(949906))
                        buttonOffset = ConstantHashValue(149)
                        rangeOffset = frameWidth + ConstantHashValue(37)
                        stateB = -29
                        GoTo StepB
                    Case -168
                        items(ConstantHashValue(251)) = panel.FormatPlain(GetString(1072910))
                        phLabelList = BuildNumberList(ConstantHashValue(1), cluster.iPhLb)
                        phHeadList = BuildNumberList(ConstantHashValue(67), cluster.iPh)
                        phText = GetString(1076687) & phLabelList
                        stateB = -17
                        GoTo StepB
                    Case -167
                        lastIndex = ConstantHashValue(136)
                        ReDim items(lastIndex + ConstantHashValue(1) - 1)
                        InitClusterLayout(cluster)
                        keyHeadList = BuildNumberList(ConstantHashValue(67), cluster.iKh)
                        stateB = -19
                        GoTo StepB
                    Case -166
                        chText = GetString(1054216) & chLabelList
                        chCommand = panel.ComposeText(chHeadList & GetString(1054856) & chText, "")
                        chLabelCommand = panel.ComposeText(chPrefix & chHeadList & GetString(1054388), "")
                        items(ConstantHashValue(111)) = panel.BuildLabelTextSimple(GetString(1054516), ConstantHashValue(0), ConstantHashValue(475), chLabelCommand)
                        stateB = -18
                        GoTo StepB
                    Case -165
                        items(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1053507), ConstantHashValue(0), ConstantHashValue(2686), ConstantHashValue(489), zoomText, buttonOffset + ConstantHashValue(265))
                        partA = GetString(1074564) & rowHeadList & keyHeadList
                        partB = GetString(1074676) & keyHeadList & keyCombined
                        partC = GetString(1074652) & rowHeadList & keyLabelList
                        stateB = -46
                        GoTo StepB
                    Case -164
                        panel.Unindent()
                        items(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), GetString(1062172), GetString(1062248), ConstantHashValue(187), ConstantHashValue(2747))
                        items(ConstantHashValue(272)) = panel.FormatPlain(GetString(1075110))
                        ' This tool button of type ConstantHashValue(8) at slot
                        ' ConstantHashValue(6) has no counterpart in Case 5.
                        items(ConstantHashValue(6)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
                        stateB = -30
                        GoTo StepB
                    Case -163
                        Dim headList As String = BuildNumberList(ConstantHashValue(2), cluster.iKh + ConstantHashValue(67))
                        keyLabelList = BuildNumberList(ConstantHashValue(1), cluster.iKhLb)
                        rowHeadList = BuildNumberList(ConstantHashValue(68), cluster.iRh)
                        keyCombined = headList & keyLabelList
                        frameWidth = ConstantHashValue(1105)
                        panel.BeginPage(frameWidth, ConstantHashValue(160), ConstantHashValue(161), ConstantHashValue(1) <> 0)
                        baseText = GetString(1054202)
                        stateB = -28
                        GoTo StepB
                    Case -162
                        items(ConstantHashValue(21)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1053668), ConstantHashValue(0), ConstantHashValue(1892), ConstantHashValue(488), chCommand, buttonOffset)
                        panel.Indent()
                        items(ConstantHashValue(24)) = panel.BuildRangeButtonText(CType(ConstantHashValue(104), Enums._RangeType), GetString(1076423), GetString(1051726), ConstantHashValue(194), ConstantHashValue(2744), "", ConstantHashValue(0), rangeOffset, ConstantHashValue(12))
                        panel.Unindent()
                        stateB = -24
                        GoTo StepB
                    Case -161
                        phCommand = panel.ComposeText(phHeadList & GetString(1054856) & phText, "")
                        ' The ph typed button takes GetString(1071731) and
                        ' ConstantHashValue(2753), and its range button type
                        ' ConstantHashValue(203) and ConstantHashValue(2754), where Case 5 uses
                        ' other strings and constants; the Indent stays open.
                        items(ConstantHashValue(23)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1071731), ConstantHashValue(0), ConstantHashValue(1892), ConstantHashValue(2753), phCommand, buttonOffset)
                        panel.Indent()
                        items(ConstantHashValue(7)) = panel.BuildRangeButtonText(CType(ConstantHashValue(203), Enums._RangeType), GetString(1071803), GetString(1051726), ConstantHashValue(194), ConstantHashValue(2754), "", ConstantHashValue(0), rangeOffset, ConstantHashValue(12))
                        stateB = -20
                        GoTo StepB
                    Case -160
                        items(ConstantHashValue(198)) = panel.FormatRaw(GetString(1053391))
                        mhLabelList = BuildNumberList(ConstantHashValue(1), cluster.iMhLb)
                        mhHeadList = BuildNumberList(ConstantHashValue(67), cluster.iMh)
                        mhText = GetString(1053487) & mhLabelList
                        stateB = -32
                        GoTo StepB
                    ' Four labels of the second header row are written here and iCh's in block
                    ' -156; iRh and iKh again share cluster.L3.
                    Case -159
                        items(cluster.iRh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1056715), cluster.L3)
                        items(cluster.iKh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053183), cluster.L3)
                        items(cluster.iPh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1069364), cluster.L2)
                        items(cluster.iMh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053348), cluster.L4)
                        stateB = -44
                        GoTo StepB
                    Case -158
                        Dim partList As String() = New String(ConstantHashValue(15) - 1) {}
                        partList(ConstantHashValue(0)) = partA
                        partList(ConstantHashValue(1)) = GetString(1054085)
                        partList(ConstantHashValue(2)) = partB
                        partList(ConstantHashValue(12)) = GetString(1054085)
                        partList(ConstantHashValue(7)) = partC
                        combinedText = keyCombined & rowHeadList & GetString(1054022) & panel.ComposeText(String.Concat(partList), "")
                        items(ConstantHashValue(213)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1053507), ConstantHashValue(0), ConstantHashValue(2453), ConstantHashValue(2741), combinedText, buttonOffset + ConstantHashValue(160))
                        items(ConstantHashValue(108)) = panel.BuildRangeButton(CType(ConstantHashValue(11), Enums._RangeType), GetString(1053603), GetString(966045), ConstantHashValue(274), ConstantHashValue(2742))
                        items(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(11), Enums._RangeType), GetString(1053574), GetString(1053886), ConstantHashValue(274), ConstantHashValue(2743))
                        stateB = -48
                        GoTo StepB
                    Case -157
                        items(cluster.iKh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1053560), cluster.L3)
                        items(cluster.iPh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1092681), cluster.L2)
                        items(cluster.iMh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1074971), cluster.L4)
                        items(cluster.iCh + ConstantHashValue(26)) = panel.BuildLabelSizedSimple(GetString(1074956), cluster.L5)
                        stateB = -27
                        GoTo StepB
                    Case -156
                        ' Last block of the chain: it finishes the second header row, closes its
                        ' bracket and builds rows with BuildClusterRowAlt before the shared lower
                        ' block, titles, footers and buttons.
                        items(cluster.iCh + ConstantHashValue(68)) = panel.BuildLabelSizedSimple(GetString(1053431), cluster.L5)
                        panel.Unindent()
                        firstRow = ConstantHashValue(1)
                        Do
                            BuildClusterRowAlt(firstRow, items, cluster, panel)
                            firstRow = firstRow + ConstantHashValue(1)
                        Loop While firstRow <= ConstantHashValue(15)
                        setList = BuildNumberList(ConstantHashValue(4), cluster.iSetLb + ConstantHashValue(15))
                        snList = BuildNumberList(ConstantHashValue(4), cluster.iSN + ConstantHashValue(15))
                        phList = BuildNumberList(ConstantHashValue(4), cluster.iPh + ConstantHashValue(15))
                        BuildNumberList(ConstantHashValue(4), cluster.iRh + ConstantHashValue(15))
                        khList = BuildNumberList(ConstantHashValue(4), cluster.iKh + ConstantHashValue(15))
                        mhList = BuildNumberList(ConstantHashValue(4), cluster.iMh + ConstantHashValue(15))
                        chList = BuildNumberList(ConstantHashValue(4), cluster.iCh + ConstantHashValue(15))
                        Dim listParts As String() = New String(ConstantHashValue(6) - 1) {}
                        listParts(ConstantHashValue(0)) = setList
                        listParts(ConstantHashValue(1)) = snList
                        listParts(ConstantHashValue(2)) = phList
                        listParts(ConstantHashValue(12)) = khList
                        listParts(ConstantHashValue(7)) = mhList
                        listParts(ConstantHashValue(15)) = chList
                        listParts(ConstantHashValue(8)) = GetString(1073192)
                        listCommand = panel.ComposeText(String.Concat(listParts), "")
                        items(ConstantHashValue(631)) = panel.BuildLabelTextSimple(GetString(956025), ConstantHashValue(0), ConstantHashValue(302), listCommand)
                        nextRow = ConstantHashValue(8)
                        Do
                            BuildClusterRowAlt(nextRow, items, cluster, panel)
                            nextRow = nextRow + ConstantHashValue(1)
                        Loop While nextRow <= ConstantHashValue(67)
                        panel.MoveTo(ConstantHashValue(303), ConstantHashValue(206))
                        items(ConstantHashValue(304)) = panel.FormatPlain(GetString(955994))
                        items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                        items(ConstantHashValue(105)) = panel.BuildLabelTextBasic(GetString(956398), ConstantHashValue(1), ConstantHashValue(305))
                        items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                        panel.Indent()
                        items(ConstantHashValue(16)) = panel.BuildLabelA()
                        panel.Unindent()
                        items(ConstantHashValue(106)) = panel.BuildLabelA()
                        items(ConstantHashValue(98)) = panel.BuildLabelC()
                        items(ConstantHashValue(136)) = panel.FormatDefault()
                        items(ConstantHashValue(27)) = panel.BuildLabelB()
                        items(ConstantHashValue(278)) = panel.TextHeadingC()
                        panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                        panel.SavePage()
                        items(ConstantHashValue(65)) = panel.MakeTitle(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(20)) = panel.MakeTitle(GetString(1073725), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(644)) = panel.MakeTitle(GetString(1078841), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1078833), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(9)) = panel.MakeTitle(GetString(1078810), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(109)) = panel.MakeTitle(GetString(1078802), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(22)) = panel.MakeTitle(GetString(1078799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        ' GetString(1091788) replaces Case 5's GetString(1052021) in this title
                        ' and in the matching footer below.
                        items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1091788), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(107)) = panel.MakeTitle(GetString(954438), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1068343), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(395)) = panel.FormatPlain(GetString(968676))
                        items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968660), GetString(968653), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(2755), items, panel, ConstantHashValue(85))
                        panel.MoveTo(ConstantHashValue(173), ConstantHashValue(85))
                        items(ConstantHashValue(64)) = panel.TextHeadingE()
                        panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                        items(ConstantHashValue(112)) = panel.MakeFooter(GetString(1062232), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(41)) = panel.MakeFooter(GetString(954435), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(10)) = panel.MakeFooter(GetString(1078810), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(113)) = panel.MakeFooter(GetString(1067275), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(114)) = panel.MakeFooter(GetString(1091788), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(119)) = panel.MakeFooter(GetString(1067630), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                        panel.SetMargins(ConstantHashValue(206), ConstantHashValue(116))
                        items(ConstantHashValue(1009)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1066169), GetString(1066269), ConstantHashValue(2724), ConstantHashValue(223))
                        items(ConstantHashValue(1146)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062232), GetString(1066515), ConstantHashValue(2493), ConstantHashValue(223))
                        items(ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(954435), GetString(987561), ConstantHashValue(2725), ConstantHashValue(223))
                        items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1078810), GetString(1066891), ConstantHashValue(2688), ConstantHashValue(223))
                        items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1067275), GetString(1065177), ConstantHashValue(2693), ConstantHashValue(223))
                        items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1091287), GetString(1091333), ConstantHashValue(2756), ConstantHashValue(223))
                        items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1067630), GetString(1065592), ConstantHashValue(379), ConstantHashValue(223))
                        items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1062320), GetString(1062826), ConstantHashValue(2749), ConstantHashValue(223))
                        items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1078841), GetString(1065655), ConstantHashValue(2750), ConstantHashValue(223))
                        Return
                End Select
ResetB:
                ' The seed for stateB comes from ShapeFrm2.ComputeSelectorCode(124), so both the
                ' entry block and every restart depend on that function.
                stateB = ShapeFrm2.ComputeSelectorCode(124)
                GoTo StepB

            ' Case 7 is a single straight sequence with no row helper and no state chain. It calls
            ' SetPageVisibility twice, lays out with LayoutWithStyle and LayoutGridB instead of
            ' LayoutDefault and LayoutPanel, builds ten buttons with BuildFullButtonBasic, and
            ' leaves by falling out of the Select rather than through Return.
            Case 7
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                Dim secondKey, keyText As String
                helpName = GetString(901699)
                lastIndex = ConstantHashValue(739)
                ReDim items(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                Dim firstKey As String = GetString(1089773)
                secondKey = GetString(1089834)
                ' keyText joins two fixed keys with the same separator used in cases 5 and 6, and
                ' ComposeText turns it into the command of the first cell.
                keyText = firstKey & GetString(1054856) & secondKey
                ' The first cell's command is the two fixed keys joined and composed once, placed
                ' with ConstantHashValue(1910), ConstantHashValue(2757) and
                ' ConstantHashValue(137).
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(1910), ConstantHashValue(2757), panel.ComposeText(keyText, ""), ConstantHashValue(137))
                ' Both positioned labels use width ConstantHashValue(454) and differ in caption
                ' and third argument, as the pair in Cases 5 and 6 does with labelWidth.
                items(ConstantHashValue(164)) = panel.BuildLabelPositioned(GetString(1089887), ConstantHashValue(454), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildLabelPositioned(GetString(1089925), ConstantHashValue(454), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetString(1090105))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetString(1090139))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetString(1090290))
                ' These range buttons use types and constants not used by the other cases, each
                ' taken from ConstantHashValue and cast to Enums._RangeType.
                items(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), GetString(1094915), GetString(1095048), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), GetString(1095189), GetString(926365), ConstantHashValue(43), ConstantHashValue(1192))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetString(949906))
                items(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), GetString(1095302), GetString(966045), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetString(1038852))
                items(ConstantHashValue(298)) = panel.FormatRaw(GetString(1093971))
                ' This typed button carries a fixed command GetString(1084130) rather than
                ' composed text, and a literal size ConstantHashValue(297) rather than a computed
                ' offset.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), GetString(1094232), ConstantHashValue(0), ConstantHashValue(2477), ConstantHashValue(2758), GetString(1084130), ConstantHashValue(297))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(1194), Enums._RangeType), GetString(1084260), GetString(1084310), ConstantHashValue(2759), ConstantHashValue(2760))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(967), Enums._RangeType), GetString(1082517), GetString(1082569), ConstantHashValue(2761), ConstantHashValue(2762))
                items(ConstantHashValue(299)) = panel.FormatRaw(GetString(1082654))
                items(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), GetString(1082058), GetString(1082132), ConstantHashValue(1197), ConstantHashValue(2763))
                items(ConstantHashValue(180)) = panel.FormatRaw(GetString(1082116))
                items(ConstantHashValue(16)) = panel.BuildRangeButton(CType(ConstantHashValue(212), Enums._RangeType), GetString(1082203), GetString(1051726), ConstantHashValue(2502), ConstantHashValue(2764))
                ' MoveTo uses ConstantHashValue(420) as its first argument where the table pages
                ' use ConstantHashValue(303) and Cases 3 and 4 ConstantHashValue(206).
                panel.MoveTo(ConstantHashValue(420), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetString(955994))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(956083), ConstantHashValue(1), ConstantHashValue(207))
                ' BuildLabelForIndex receives ConstantHashValue(109) and the indented BuildLabelA
                ' fills items(ConstantHashValue(109)), keeping the argument and the next slot the
                ' same entry.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                panel.Indent()
                items(ConstantHashValue(109)) = panel.BuildLabelA()
                panel.Unindent()
                ' Only anll is assigned on metrics before LayoutWithStyle reads it; that call sees
                ' the entries written so far and the current panel.
                metrics.anll = ConstantHashValue(338)
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, items, panel)
                items(ConstantHashValue(11)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault is stored at ConstantHashValue(471) here, not at the lastIndex
                ' slot; slot ConstantHashValue(739), which lastIndex names, receives a footer
                ' below.
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                items(ConstantHashValue(65)) = panel.MakeTitle(GetString(1094915), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(448)) = panel.MakeTitle(GetString(1088576), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(528)) = panel.MakeTitle(GetString(1095189), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetString(1088650), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(773)) = panel.MakeTitle(GetString(1088929), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeTitle(GetString(1062281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetString(968676))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), GetString(968660), GetString(968653), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB takes ConstantHashValue(2476), ConstantHashValue(85) and
                ' ConstantHashValue(1); the second SetPageVisibility then runs with
                ' ConstantHashValue(218) and ConstantHashValue(85) before the heading and footers.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(2476), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1094915), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetString(1095189), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(43)) = panel.MakeFooter(GetString(1088650), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(739)) = panel.MakeFooter(GetString(1088929), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(301)) = panel.MakeFooter(GetString(1062281), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetString(986250))
                ' Ten buttons follow under these margins; each takes only a type and two strings,
                ' and several second strings repeat title strings such as GetString(1094915) and
                ' GetString(1095189).
                panel.SetMargins(ConstantHashValue(137), ConstantHashValue(309))
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1089248), GetString(1089342))
                items(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1089305), GetString(1094915))
                items(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1089467), GetString(1095189))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1089521), GetString(1089488))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1087534), GetString(1087572))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1087842), GetString(1087918))
                items(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1087978), GetString(1088043))
                items(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1088015), GetString(1088092))
                items(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1088176), GetString(1082058))
                items(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1108240), GetString(1062281))
        End Select
    End Sub

    ''' <summary>
    ''' Returns consecutive integers as text. current starts at start; for each pass of counter from
    ''' ConstantHashValue(1) up to count, current grows by ConstantHashValue(1) before
    ''' current.ToString() and GetString(1112759) are appended. With k = ConstantHashValue(1), start
    ''' = s and count = n, the text is s + k, s + 2k, … each followed by the separator, one entry
    ''' per counter value k, 2k, … not above n. If count is below ConstantHashValue(1), the loop
    ''' never runs and the empty string is returned.
    ''' </summary>
    Private Function BuildNumberList(ByVal count As Integer, ByVal start As Integer) As String
        Dim current As Integer
        Dim limit As Integer
        Dim counter As Integer
        Dim result As String = ""
        Dim pathState As Integer
        Dim branchState As Integer
        Dim dispatchState As Integer
        ' The setup blocks assign current, limit and counter one per pass through the dispatch
        ' labels before the loop block runs; the result depends only on those three values, not on
        ' the order the blocks were visited.
        GoTo StartPath
NextPath:
        pathState = pathState Xor ConstantHashValue(633)
        GoTo ResetBranch
NextBranch:
        branchState = branchState Xor ConstantHashValue(636)
        GoTo ResetDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantHashValue(52)
        ' Dispatch routes on dispatchState, and its Case 174 routes again on branchState to
        ' RunPath, StartPath or ResumePath; an unmatched branchState goes through RedoDispatch and
        ' an unmatched dispatchState falls into ResetDispatch, so every path keeps cycling until
        ' RunPath reaches the loop.
        Select Case dispatchState
            Case 174
                Select Case branchState
                    Case 183
                        GoTo RunPath
                    Case 184
                        GoTo StartPath
                    Case 185
                        GoTo ResumePath
                End Select
                GoTo RedoDispatch
            Case 175
                GoTo ResetBranch
            Case 176
                GoTo NextBranch
        End Select
ResetDispatch:
        dispatchState = ConstantHashValue(12)
        GoTo Dispatch
ResetBranch:
        branchState = ConstantHashValue(6)
        dispatchState = 29
        GoTo Dispatch
RunPath:
        ' Only RunPath does work: each setup case assigns one variable and sets an encoded
        ' pathState, which NextPath XORs with ConstantHashValue(633) before the next visit. Case
        ' Else sends control back through NextBranch with branchState 8.
        Select Case pathState
            Case 176
                current = start
                pathState = 6
                GoTo NextPath
            Case 177
                limit = count
                pathState = ConstantHashValue(15)
                GoTo NextPath
            Case 178
                counter = ConstantHashValue(1)
                pathState = 4
                GoTo NextPath
            Case 179
                ' limit is a copy of count taken before the loop, and counter advances by
                ' ConstantHashValue(1) each pass, so the number of entries is fixed when the loop
                ' starts.
                Do While counter <= limit
                    current = current + ConstantHashValue(1)
                    result = result & current.ToString() & GetString(1112759)
                    counter = counter + ConstantHashValue(1)
                Loop
                GoTo Done
            Case Else
                branchState = 8
                GoTo NextBranch
        End Select
StartPath:
        pathState = ConstantHashValue(6)
        branchState = 9
        GoTo NextBranch
ResumePath:
        GoTo NextPath
RedoDispatch:
        dispatchState = 2
        GoTo Dispatch
Done:
        Return result
    End Function

    ''' <summary>
    ''' Builds one row for the Case 0 table: a row label and four buttons at slots derived from
    ''' rowNumber, with a command on the first button naming the other three slots and helpRow. It
    ''' runs the path chain to set texts and the command, writes the label, then runs the build
    ''' chain that places the buttons inside an Indent/Unindent bracket and ends at its Return.
    ''' </summary>
    Private Sub BuildRowSetA(ByVal rowNumber As Integer, ByRef items As String(), ByVal column1 As Integer, ByVal column2 As Integer, ByVal column3 As Integer, ByVal column4 As Integer, ByVal column5 As Integer, ByRef panel As PanelLayoutHelper.PanelState)
        Dim helpRow As Integer
        Dim rowText As String = Nothing
        Dim commandText As String = Nothing
        Dim captionText As String = Nothing
        ' Each row owns a block of slots starting at ConstantHashValue(236) + (rowNumber -
        ' ConstantHashValue(1)) × ConstantHashValue(7): row ConstantHashValue(1) starts at
        ' ConstantHashValue(236), and the start grows by ConstantHashValue(7) per unit of
        ' rowNumber. The four buttons sit at that start and at offsets ConstantHashValue(1),
        ' ConstantHashValue(2) and ConstantHashValue(12) from it.
        Dim buttonIndex As Integer = ConstantHashValue(236) + (rowNumber - ConstantHashValue(1)) * ConstantHashValue(7)
        ' labelIndex and helpIndex each add one fixed constant to rowNumber, so consecutive rows
        ' take consecutive label and help slots.
        Dim labelIndex As Integer = rowNumber + ConstantHashValue(160)
        Dim helpIndex As Integer = rowNumber + ConstantHashValue(137)
        ' The first button uses ConstantHashValue(203) as its width and the other three
        ' ConstantHashValue(338); all share rowHeight ConstantHashValue(12).
        Dim firstWidth As Integer = ConstantHashValue(203)
        Dim width2 As Integer = ConstantHashValue(338)
        Dim width3 As Integer = ConstantHashValue(338)
        Dim width4 As Integer = ConstantHashValue(338)
        Dim rowHeight As Integer = ConstantHashValue(12)
        Dim labelSlot As Integer = labelIndex
        Dim firstSlot As Integer = buttonIndex
        Dim secondSlot As Integer = buttonIndex + ConstantHashValue(1)
        Dim thirdSlot As Integer = buttonIndex + ConstantHashValue(2)
        Dim fourthSlot As Integer = buttonIndex + ConstantHashValue(12)
        Dim pathState As Integer
        Dim dispatchState As Integer
        Dim buildState As Integer
        Dim parts As String()
        GoTo StartPath
NextPath:
        pathState = pathState Xor ConstantHashValue(681)
        GoTo ResetDispatch
Dispatch:
        ' The path chain XORs pathState with ConstantHashValue(681) and dispatchState with
        ' ConstantHashValue(62); a path block's literal XOR ConstantHashValue(681) names the path
        ' block run next.
        dispatchState = dispatchState Xor ConstantHashValue(62)
        Select Case dispatchState
            Case 183
                Select Case pathState
                    Case 179
                        GoTo BuildCommand
                    Case 180
                        GoTo CheckRow
                    Case 181
                        GoTo SetRowText
                    Case 182
                        GoTo SetHelpRow
                    Case 183
                        GoTo SetCaption
                    Case 184
                        GoTo KeepCaption
                End Select
                ' A pathState matching no target goes through RedoDispatch, which reloads
                ' dispatchState and dispatches again instead of leaving the chain.
                GoTo RedoDispatch
            Case 184
                GoTo StartPath
            Case 185
                GoTo NextPath
        End Select
ResetDispatch:
        dispatchState = ConstantHashValue(15)
        GoTo Dispatch
StartPath:
        pathState = ConstantHashValue(0)
        dispatchState = 11
        GoTo Dispatch
BuildCommand:
        ' commandText joins GetString(1112720), then secondSlot, thirdSlot, fourthSlot and helpRow
        ' as text separated by GetString(1112725), then GetString(1112794), in array index order.
        ' helpRow is read here, so SetHelpRow must run before this block or the command holds 0,
        ' helpRow's default.
        parts = New String(ConstantHashValue(25) - 1) {}
        parts(ConstantHashValue(0)) = GetString(1112720)
        parts(ConstantHashValue(1)) = secondSlot.ToString()
        parts(ConstantHashValue(2)) = GetString(1112725)
        parts(ConstantHashValue(12)) = thirdSlot.ToString()
        parts(ConstantHashValue(7)) = GetString(1112725)
        parts(ConstantHashValue(15)) = fourthSlot.ToString()
        parts(ConstantHashValue(8)) = GetString(1112725)
        parts(ConstantHashValue(6)) = helpRow.ToString()
        parts(ConstantHashValue(24)) = GetString(1112794)
        commandText = String.Concat(parts)
        pathState = 2
        GoTo NextPath
CheckRow:
        ' Rows above ConstantHashValue(7) jump to SetLateCaption and fall into AddLabel, leaving
        ' the path chain here; any path block chained after this check does not run for those
        ' rows.
        If rowNumber > ConstantHashValue(7) Then
            GoTo SetLateCaption
        End If
        pathState = 1
        GoTo NextPath
SetRowText:
        rowText = rowNumber.ToString()
        pathState = 5
        GoTo NextPath
SetHelpRow:
        helpRow = helpIndex
        pathState = 3
        GoTo NextPath
SetCaption:
        ' Rows up to ConstantHashValue(7) get caption GetString(1112799) and later rows
        ' GetString(1112892); the caption goes only to the first button, the others carry fixed
        ' captions.
        captionText = GetString(1112799)
        pathState = 14
        GoTo NextPath
KeepCaption:
        GoTo AddLabel
SetLateCaption:
        captionText = GetString(1112892)
AddLabel:
        ' The row label is GetString(1112725) followed by rowNumber, the same string that
        ' separates the slot numbers in commandText.
        items(labelSlot) = panel.BuildLabelPlain(GetString(1112725) & rowNumber.ToString())
        GoTo FirstBuild
BuildStep:
        ' The build chain XORs buildState with ConstantHashValue(681), the key NextPath also uses.
        ' Its seed comes from SampleSizeCalculator2.SelectConstant(78) and one transition from
        ' Support.ValueSource.SeedKey(90), so those results decide the order of the button blocks.
        buildState = buildState Xor ConstantHashValue(681)
        Select Case buildState
            Case -180
                ' The first button gets the row's captionText and commandText; each button's
                ' second string is GetString(1112883), rowText and a per-button suffix, so it
                ' differs from row to row.
                items(firstSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1112883) & rowText & GetString(1112877), captionText, ConstantHashValue(424), ConstantHashValue(425), commandText, firstWidth, column1, rowHeight)
                buildState = -8
                GoTo BuildStep
            Case -179
                ' The fourth button has an empty command and fixed caption GetString(1111476),
                ' placed at column4 with width4.
                items(fourthSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1112883) & rowText & GetString(1111383), GetString(1111476), ConstantHashValue(428), ConstantHashValue(479), "", width4, column4, rowHeight)
                buildState = -25
                GoTo BuildStep
            Case -178
                items(secondSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1112883) & rowText & GetString(1111640), GetString(1111733), ConstantHashValue(2765), ConstantHashValue(487), "", width2, column2, rowHeight)
                buildState = -26
                GoTo BuildStep
            Case -177
                panel.Indent()
                buildState = Support.ValueSource.SeedKey(90)
                GoTo BuildStep
            Case -176
                items(thirdSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1112883) & rowText & GetString(1099839), GetString(1099815), ConstantHashValue(433), ConstantHashValue(482), "", width3, column3, rowHeight)
                buildState = -5
                GoTo BuildStep
            Case -175
                ' The Unindent here follows the Indent in case -177. Keep both in the chain when
                ' reordering so the row ends with the bracket closed.
                panel.Unindent()
                GoTo FinishBuild
            Case -174
                Return
        End Select
FirstBuild:
        buildState = SampleSizeCalculator2.SelectConstant(78)
        GoTo BuildStep
RedoDispatch:
        dispatchState = 10
        GoTo Dispatch
FinishBuild:
        ' FinishBuild loads buildState for one more pass; the Sub leaves only through the Return
        ' case of the build chain.
        buildState = -28
        GoTo BuildStep
    End Sub

    ''' <summary>
    ''' Builds one row for the Case 2 table in the same shape as BuildRowSetA, with its own strings,
    ''' XOR keys and widths. Its help slot is rowNumber + ConstantHashValue(265), its command names
    ''' secondSlot, thirdSlot and helpRow, and its fourth button is stored at items(helpRow).
    ''' </summary>
    Private Sub BuildRowSetB(ByVal rowNumber As Integer, ByRef items As String(), ByVal column1 As Integer, ByVal column2 As Integer, ByVal column3 As Integer, ByVal column4 As Integer, ByVal column5 As Integer, ByRef panel As PanelLayoutHelper.PanelState)
        Dim helpRow As Integer
        Dim rowText As String = Nothing
        Dim commandText As String = Nothing
        Dim captionText As String = Nothing
        ' The button block formula matches BuildRowSetA, so rows of Cases 0 and 2 start their
        ' blocks at the same slots.
        Dim buttonIndex As Integer = ConstantHashValue(236) + (rowNumber - ConstantHashValue(1)) * ConstantHashValue(7)
        Dim helpIndex As Integer = rowNumber + ConstantHashValue(265)
        Dim labelIndex As Integer = rowNumber + ConstantHashValue(160)
        Dim firstWidth As Integer = ConstantHashValue(203)
        ' Buttons two to four use width ConstantHashValue(137) here instead of
        ' ConstantHashValue(338).
        Dim width2 As Integer = ConstantHashValue(137)
        Dim width3 As Integer = ConstantHashValue(137)
        Dim width4 As Integer = ConstantHashValue(137)
        Dim rowHeight As Integer = ConstantHashValue(12)
        Dim labelSlot As Integer = labelIndex
        Dim firstSlot As Integer = buttonIndex
        Dim secondSlot As Integer = buttonIndex + ConstantHashValue(1)
        Dim thirdSlot As Integer = buttonIndex + ConstantHashValue(2)
        Dim pathState As Integer
        Dim dispatchState As Integer
        Dim buildState As Integer
        Dim parts As String()
        GoTo StartPath
NextPath:
        ' The path chain XORs pathState with ConstantHashValue(52) and dispatchState with
        ' ConstantHashValue(637), so its literals are not interchangeable with those of
        ' BuildRowSetA.
        pathState = pathState Xor ConstantHashValue(52)
        GoTo ResetDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantHashValue(637)
        Select Case dispatchState
            Case -183
                Select Case pathState
                    Case 182
                        GoTo BuildCommand
                    Case 183
                        GoTo SetRowText
                    Case 184
                        GoTo SetHelpRow
                    Case 185
                        GoTo SetCaption
                    Case 186
                        GoTo CheckRow
                    Case 187
                        GoTo KeepCaption
                End Select
                GoTo RedoDispatch
            Case -182
                GoTo StartPath
            Case -181
                GoTo NextPath
        End Select
ResetDispatch:
        ' The dispatch seed comes from Support.ValueSource.SeedKey(83), so every dispatch pass
        ' depends on that function's result.
        dispatchState = Support.ValueSource.SeedKey(83)
        GoTo Dispatch
StartPath:
        pathState = ConstantHashValue(41)
        dispatchState = -13
        GoTo Dispatch
BuildCommand:
        ' commandText joins GetString(1099963), secondSlot, thirdSlot and helpRow separated by
        ' GetString(1105640), then GetString(1102313); helpRow must be set before this block or
        ' the command holds 0.
        parts = New String(ConstantHashValue(6) - 1) {}
        parts(ConstantHashValue(0)) = GetString(1099963)
        parts(ConstantHashValue(1)) = secondSlot.ToString()
        parts(ConstantHashValue(2)) = GetString(1105640)
        parts(ConstantHashValue(12)) = thirdSlot.ToString()
        parts(ConstantHashValue(7)) = GetString(1105640)
        parts(ConstantHashValue(15)) = helpRow.ToString()
        parts(ConstantHashValue(8)) = GetString(1102313)
        commandText = String.Concat(parts)
        pathState = 23
        GoTo NextPath
SetRowText:
        rowText = rowNumber.ToString()
        ' The next pathState comes from ConstantHashValue(458) rather than a literal, so that
        ' table entry XOR ConstantHashValue(52) picks the following block.
        pathState = ConstantHashValue(458)
        GoTo NextPath
SetHelpRow:
        helpRow = helpIndex
        pathState = 26
        GoTo NextPath
SetCaption:
        captionText = GetString(1102449)
        pathState = 22
        GoTo NextPath
CheckRow:
        ' As in BuildRowSetA, rows above ConstantHashValue(7) jump to the late caption and
        ' straight on to the row label, leaving the path chain here.
        If rowNumber > ConstantHashValue(7) Then
            GoTo SetLateCaption
        End If
        pathState = 20
        GoTo NextPath
KeepCaption:
        GoTo AddLabel
SetLateCaption:
        captionText = GetString(1102517)
AddLabel:
        ' The row label is GetString(1105640) followed by rowNumber, the separator also used in
        ' commandText.
        items(labelSlot) = panel.BuildLabelPlain(GetString(1105640) & rowNumber.ToString())
        GoTo FirstBuild
BuildStep:
        ' The build chain XORs buildState with ConstantHashValue(218) and starts from
        ' ConstantHashValue(0), so its first block is ConstantHashValue(0) XOR
        ' ConstantHashValue(218).
        buildState = buildState Xor ConstantHashValue(218)
        Select Case buildState
            Case 170
                panel.Indent()
                buildState = 1
                GoTo BuildStep
            Case 171
                items(firstSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1102579) & rowText & GetString(1102593), captionText, ConstantHashValue(424), ConstantHashValue(425), commandText, firstWidth, column1, rowHeight)
                buildState = ConstantHashValue(6)
                GoTo BuildStep
            Case 172
                ' The fourth button is written to items(helpRow), the slot that commandText names
                ' last.
                items(helpRow) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1102579) & rowText & GetString(1125510), GetString(1125593), ConstantHashValue(428), ConstantHashValue(479), "", width4, column4, rowHeight)
                buildState = 5
                GoTo BuildStep
            Case 173
                items(secondSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1102579) & rowText & GetString(1125584), GetString(1125652), ConstantHashValue(2765), ConstantHashValue(487), "", width2, column2, rowHeight)
                buildState = 4
                GoTo BuildStep
            Case 174
                ' The third button's caption GetString(1102449) is the same string as the
                ' early-row caption.
                items(thirdSlot) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1102579) & rowText & GetString(1122692), GetString(1102449), ConstantHashValue(2766), ConstantHashValue(495), "", width3, column3, rowHeight)
                buildState = 6
                GoTo BuildStep
            Case 175
                ' This Unindent closes the Indent of block 170.
                panel.Unindent()
                GoTo FinishBuild
            Case 176
                Return
        End Select
FirstBuild:
        buildState = ConstantHashValue(0)
        GoTo BuildStep
RedoDispatch:
        dispatchState = -14
        GoTo Dispatch
FinishBuild:
        buildState = 26
        GoTo BuildStep
    End Sub

    ''' <summary>
    ''' Builds one cluster row for Case 5: a set label at cluster.iSetLb + rowNumber, six buttons at
    ''' the iSN, iPh, iRh, iKh, iMh and iCh bases + rowNumber, and labels at the label bases. It
    ''' runs three chains in turn (index setup, caption and command text, build), each with its own
    ''' XOR key, and every slot depends on InitClusterLayout having filled cluster.
    ''' </summary>
    Private Sub BuildClusterRow(ByVal rowNumber As Integer, ByRef items As String(), ByRef cluster As PassStructures.InStraClusType, ByRef panel As PanelLayoutHelper.PanelState)
        Dim snIndex, phIndex, rhIndex, khIndex, mhIndex, chIndex, chLabelIndex, phLabelIndex, khLabelIndex, mhLabelIndex As Integer
        Dim labelText As String = Nothing
        Dim commandText As String = Nothing
        Dim captionText As String = Nothing
        Dim rowCopy As Integer
        ' setIndex is computed before any chain, so the row label's slot does not depend on chain
        ' order.
        Dim setIndex As Integer = cluster.iSetLb + rowNumber
        Dim rowText As String
        Dim buildState, textState, setupState As Integer
        Dim parts As String()
        GoTo StartSetup
NextSetup:
        ' The setup chain XORs setupState with ConstantHashValue(636); its seed is
        ' ConstantHashValue(31), and each block computes one index as base + rowNumber.
        setupState = setupState Xor ConstantHashValue(636)
        Select Case setupState
            Case 182
                mhLabelIndex = cluster.iMhLb + rowNumber
                GoTo ResumeSetup
            Case 183
                mhIndex = cluster.iMh + rowNumber
                setupState = 13
                GoTo NextSetup
            Case 184
                ' Only row ConstantHashValue(1) goes on through the setup chain to SetLabelText;
                ' every other row jumps to SetRowText here, so any assignment chained after this
                ' check is skipped for those rows, and labelText keeps whatever earlier blocks
                ' set.
                If rowCopy <> ConstantHashValue(1) Then
                    GoTo SetRowText
                End If
                setupState = 115
                GoTo NextSetup
            Case 185
                labelText = ""
                setupState = 15
                GoTo NextSetup
            Case 186
                rhIndex = cluster.iRh + rowNumber
                setupState = 113
                GoTo NextSetup
            Case 187
                phIndex = cluster.iPh + rowNumber
                setupState = 10
                GoTo NextSetup
            Case 188
                snIndex = cluster.iSN + rowNumber
                setupState = 11
                GoTo NextSetup
            Case 189
                chIndex = cluster.iCh + rowNumber
                setupState = 14
                GoTo NextSetup
            Case 190
                chLabelIndex = cluster.iChLb + rowNumber
                ' The next setupState comes from ConstantHashValue(104) rather than a literal.
                setupState = ConstantHashValue(104)
                GoTo NextSetup
            Case 191
                rowCopy = rowNumber
                setupState = 8
                GoTo NextSetup
            Case 192
                khLabelIndex = cluster.iKhLb + rowNumber
                setupState = 6
                GoTo NextSetup
            Case 193
                khIndex = cluster.iKh + rowNumber
                setupState = 7
                GoTo NextSetup
            Case 194
                phLabelIndex = cluster.iPhLb + rowNumber
                setupState = 112
                GoTo NextSetup
            Case 195
                GoTo SetLabelText
        End Select
StartSetup:
        setupState = ConstantHashValue(31)
        GoTo NextSetup
' SetLabelText is reached only through the setup chain for row ConstantHashValue(1) and falls
' straight into SetRowText.
SetLabelText:
        labelText = GetString(1122857)
SetRowText:
        rowText = rowNumber.ToString()
        GoTo StartText
NextText:
        ' The text chain XORs textState with ConstantHashValue(52); its seed and one transition
        ' come from SampleSizeCalculator2.SelectConstant, so those results order the text blocks.
        textState = textState Xor ConstantHashValue(52)
        Select Case textState
            Case -180
                captionText = GetString(1122845)
                textState = SampleSizeCalculator2.SelectConstant(71)
                GoTo NextText
            Case -179
                ' commandText joins GetString(1122847), then phIndex, rhIndex, khIndex, mhIndex
                ' and chIndex separated by GetString(1122836), then GetString(1122817), in array
                ' index order; all five indices must come from the setup chain first.
                parts = New String(ConstantHashValue(3) - 1) {}
                parts(ConstantHashValue(0)) = GetString(1122847)
                parts(ConstantHashValue(1)) = phIndex.ToString()
                parts(ConstantHashValue(2)) = GetString(1122836)
                parts(ConstantHashValue(12)) = rhIndex.ToString()
                parts(ConstantHashValue(7)) = GetString(1122836)
                parts(ConstantHashValue(15)) = khIndex.ToString()
                parts(ConstantHashValue(8)) = GetString(1122836)
                parts(ConstantHashValue(6)) = mhIndex.ToString()
                parts(ConstantHashValue(24)) = GetString(1122836)
                parts(ConstantHashValue(25)) = chIndex.ToString()
                parts(ConstantHashValue(4)) = GetString(1122817)
                commandText = String.Concat(parts)
                textState = -29
                GoTo NextText
            Case -178
                ' Rows above ConstantHashValue(2) jump to the late caption GetString(1122820) and
                ' straight on to the row label; earlier rows keep GetString(1122845).
                If rowNumber > ConstantHashValue(2) Then
                    GoTo SetLateCaption
                End If
                textState = -31
                GoTo NextText
            Case -177
                GoTo AddRowLabel
        End Select
StartText:
        textState = SampleSizeCalculator2.SelectConstant(81)
        GoTo NextText
SetLateCaption:
        captionText = GetString(1122820)
AddRowLabel:
        ' The row label is GetString(1122836) followed by rowNumber, the same separator used in
        ' commandText.
        items(setIndex) = panel.BuildLabelPlain(GetString(1122836) & rowNumber.ToString())
        GoTo StartBuild
NextBuild:
        ' The build chain XORs buildState with ConstantHashValue(49), seeded from
        ' SampleSizeCalculator2.SelectConstant(70).
        buildState = buildState Xor ConstantHashValue(49)
        Select Case buildState
            Case -179
                ' Rows other than ConstantHashValue(1) go to Finish here, so build blocks chained
                ' after this check run only for that row.
                If rowNumber <> ConstantHashValue(1) Then
                    GoTo Finish
                End If
                buildState = -28
                GoTo NextBuild
            Case -178
                ' Only the iSN button carries captionText and commandText and uses cluster.W1 at
                ' cluster.L1; the other five buttons use cluster.W2, an empty command and fixed
                ' captions, and all pass cluster.Indent last.
                items(snIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1122947) & rowText & GetString(1123170), captionText, ConstantHashValue(424), ConstantHashValue(1969), commandText, cluster.W1, cluster.L1, cluster.Indent)
                buildState = -4
                GoTo NextBuild
            Case -177
                items(phLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L2)
                buildState = -1
                GoTo NextBuild
            Case -176
                items(mhIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1122947) & rowText & GetString(1123144), GetString(1123240), ConstantHashValue(428), ConstantHashValue(2770), "", cluster.W2, cluster.L4, cluster.Indent)
                buildState = -8
                GoTo NextBuild
            Case -175
                items(mhLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L4)
                buildState = -13
                GoTo NextBuild
            Case -174
                ' The iKh and iRh buttons both sit at cluster.L3, as their header labels do.
                items(khIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1122947) & rowText & GetString(1123243), GetString(1123208), ConstantHashValue(2156), ConstantHashValue(2769), "", cluster.W2, cluster.L3, cluster.Indent)
                buildState = -5
                GoTo NextBuild
            Case -173
                items(chIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1122947) & rowText & GetString(1123211), GetString(1129472), ConstantHashValue(2690), ConstantHashValue(2771), "", cluster.W2, cluster.L5, cluster.Indent)
                ' The next buildState comes from ShapeFrm2.ComputeSelectorCode(122).
                buildState = ShapeFrm2.ComputeSelectorCode(122)
                GoTo NextBuild
            Case -172
                items(khLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L3)
                buildState = -6
                GoTo NextBuild
            Case -171
                panel.Indent()
                buildState = -27
                GoTo NextBuild
            Case -170
                items(rhIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1122947) & rowText & GetString(1129593), GetString(1122845), ConstantHashValue(2766), ConstantHashValue(2768), "", cluster.W2, cluster.L3, cluster.Indent)
                buildState = -7
                GoTo NextBuild
            Case -169
                items(phIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1122947) & rowText & GetString(1129556), GetString(1129623), ConstantHashValue(433), ConstantHashValue(2767), "", cluster.W2, cluster.L2, cluster.Indent)
                buildState = -3
                GoTo NextBuild
            Case -168
                items(chLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L5)
                GoTo Finish
        End Select
StartBuild:
        buildState = SampleSizeCalculator2.SelectConstant(70)
        GoTo NextBuild
ResumeSetup:
        setupState = 9
        GoTo NextSetup
Finish:
        ' Finish runs Unindent both at the normal end and on the early exit from the rowNumber check.
        panel.Unindent()
    End Sub

    ''' <summary>
    ''' Builds one cluster row for Case 6 in the same shape as BuildClusterRow, with different
    ''' strings and XOR keys ConstantHashValue(633), ConstantHashValue(636) and
    ''' ConstantHashValue(61); every seed and transition here is a literal or a ConstantHashValue
    ''' entry.
    ''' </summary>
    Private Sub BuildClusterRowAlt(ByVal rowNumber As Integer, ByRef items As String(), ByRef cluster As PassStructures.InStraClusType, ByRef panel As PanelLayoutHelper.PanelState)
        Dim snIndex, phIndex, rhIndex, khIndex, mhIndex, chIndex, chLabelIndex, phLabelIndex, khLabelIndex, mhLabelIndex As Integer
        Dim labelText As String = Nothing
        Dim commandText As String = Nothing
        Dim captionText As String = Nothing
        Dim rowCopy As Integer
        Dim setIndex As Integer = cluster.iSetLb + rowNumber
        Dim rowText As String
        Dim buildState, textState, setupState As Integer
        Dim parts As String()
        GoTo StartSetup
NextSetup:
        setupState = setupState Xor ConstantHashValue(633)
        Select Case setupState
            Case 176
                khIndex = cluster.iKh + rowNumber
                GoTo ResumeSetup
            Case 177
                chIndex = cluster.iCh + rowNumber
                setupState = 14
                GoTo NextSetup
            Case 178
                phIndex = cluster.iPh + rowNumber
                setupState = 4
                GoTo NextSetup
            Case 179
                rhIndex = cluster.iRh + rowNumber
                setupState = 7
                GoTo NextSetup
            Case 180
                labelText = ""
                setupState = 11
                GoTo NextSetup
            Case 181
                phLabelIndex = cluster.iPhLb + rowNumber
                setupState = 0
                GoTo NextSetup
            Case 182
                snIndex = cluster.iSN + rowNumber
                setupState = 5
                GoTo NextSetup
            Case 183
                khLabelIndex = cluster.iKhLb + rowNumber
                setupState = 12
                GoTo NextSetup
            Case 184
                mhIndex = cluster.iMh + rowNumber
                setupState = 6
                GoTo NextSetup
            Case 185
                chLabelIndex = cluster.iChLb + rowNumber
                setupState = 2
                GoTo NextSetup
            Case 186
                ' As in BuildClusterRow, only row ConstantHashValue(1) continues to SetLabelText,
                ' and assignments chained after this check are skipped for other rows.
                If rowCopy <> ConstantHashValue(1) Then
                    GoTo SetRowText
                End If
                setupState = 10
                GoTo NextSetup
            Case 187
                mhLabelIndex = cluster.iMhLb + rowNumber
                setupState = 3
                GoTo NextSetup
            Case 188
                rowCopy = rowNumber
                setupState = 13
                GoTo NextSetup
            Case 189
                GoTo SetLabelText
        End Select
StartSetup:
        setupState = ConstantHashValue(1)
        GoTo NextSetup
SetLabelText:
        labelText = GetString(1129847)
SetRowText:
        rowText = rowNumber.ToString()
        GoTo StartText
NextText:
        textState = textState Xor ConstantHashValue(636)
        Select Case textState
            Case 171
                captionText = GetString(1129977)
                textState = 30
                GoTo NextText
            Case 172
                ' commandText joins GetString(1129945), the five indices separated by
                ' GetString(1129937), and GetString(1129992).
                parts = New String(ConstantHashValue(3) - 1) {}
                parts(ConstantHashValue(0)) = GetString(1129945)
                parts(ConstantHashValue(1)) = phIndex.ToString()
                parts(ConstantHashValue(2)) = GetString(1129937)
                parts(ConstantHashValue(12)) = rhIndex.ToString()
                parts(ConstantHashValue(7)) = GetString(1129937)
                parts(ConstantHashValue(15)) = khIndex.ToString()
                parts(ConstantHashValue(8)) = GetString(1129937)
                parts(ConstantHashValue(6)) = mhIndex.ToString()
                parts(ConstantHashValue(24)) = GetString(1129937)
                parts(ConstantHashValue(25)) = chIndex.ToString()
                parts(ConstantHashValue(4)) = GetString(1129992)
                commandText = String.Concat(parts)
                textState = 29
                GoTo NextText
            Case 173
                ' Rows above ConstantHashValue(2) take caption GetString(1130111) and skip to the
                ' row label; earlier rows keep GetString(1129977).
                If rowNumber > ConstantHashValue(2) Then
                    GoTo SetLateCaption
                End If
                textState = 27
                GoTo NextText
            Case 174
                GoTo AddRowLabel
        End Select
StartText:
        textState = ConstantHashValue(30)
        GoTo NextText
SetLateCaption:
        captionText = GetString(1130111)
AddRowLabel:
        ' The row label is GetString(1129937) followed by rowNumber, matching the command
        ' separator.
        items(setIndex) = panel.BuildLabelPlain(GetString(1129937) & rowNumber.ToString())
        GoTo StartBuild
NextBuild:
        ' The build chain XORs buildState with ConstantHashValue(61) and starts from
        ' ConstantHashValue(9).
        buildState = buildState Xor ConstantHashValue(61)
        Select Case buildState
            Case 173
                items(phIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1130092) & rowText & GetString(1130063), GetString(1130137), ConstantHashValue(2454), ConstantHashValue(2772), "", cluster.W2, cluster.L2, cluster.Indent)
                buildState = ConstantHashValue(12)
                GoTo NextBuild
            Case 174
                panel.Indent()
                buildState = 2
                GoTo NextBuild
            Case 175
                items(chIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1130092) & rowText & GetString(1130112), GetString(1118608), ConstantHashValue(2690), ConstantHashValue(2771), "", cluster.W2, cluster.L5, cluster.Indent)
                buildState = 0
                GoTo NextBuild
            Case 176
                items(khIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1130092) & rowText & GetString(1118764), GetString(1118846), ConstantHashValue(2156), ConstantHashValue(2769), "", cluster.W2, cluster.L3, cluster.Indent)
                buildState = 4
                GoTo NextBuild
            Case 177
                ' Rows other than ConstantHashValue(1) leave for Finish here, so blocks chained
                ' after this check run only for that row.
                If rowNumber <> ConstantHashValue(1) Then
                    GoTo Finish
                End If
                buildState = 7
                GoTo NextBuild
            Case 178
                items(rhIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1130092) & rowText & GetString(1118795), GetString(1129977), ConstantHashValue(2766), ConstantHashValue(2768), "", cluster.W2, cluster.L3, cluster.Indent)
                buildState = 1
                GoTo NextBuild
            Case 179
                ' Only the iSN button carries captionText and commandText, using cluster.W1 and
                ' cluster.L1.
                items(snIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1130092) & rowText & GetString(1118880), captionText, ConstantHashValue(424), ConstantHashValue(1969), commandText, cluster.W1, cluster.L1, cluster.Indent)
                buildState = 28
                GoTo NextBuild
            Case 180
                items(khLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L3)
                buildState = 6
                GoTo NextBuild
            Case 181
                items(mhIndex) = panel.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), GetString(1130092) & rowText & GetString(1118870), GetString(1118966), ConstantHashValue(428), ConstantHashValue(2770), "", cluster.W2, cluster.L4, cluster.Indent)
                buildState = 30
                GoTo NextBuild
            Case 182
                items(phLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L2)
                buildState = 5
                GoTo NextBuild
            Case 183
                items(mhLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L4)
                buildState = 9
                GoTo NextBuild
            Case 184
                items(chLabelIndex) = panel.BuildLabelSizedSimple(labelText, cluster.L5)
                GoTo Finish
        End Select
StartBuild:
        buildState = ConstantHashValue(9)
        GoTo NextBuild
ResumeSetup:
        setupState = 15
        GoTo NextSetup
Finish:
        panel.Unindent()
    End Sub

    ''' <summary>
    ''' Fills an InStraClusType: slot bases for the set label and the iSN, iPh, iRh, iKh, iMh and
    ''' iCh columns, their label bases, and the L and W fields derived from Linc and Linc0. Indent
    ''' is set before the chain; the other fields are assigned one per SetField pass, and the Sub
    ''' returns when fieldState decodes to 193.
    ''' </summary>
    Private Sub InitClusterLayout(ByRef cluster As PassStructures.InStraClusType)
        Dim fieldState As Integer
        Dim pathState As Integer
        Dim dispatchState As Integer
        cluster.Indent = ConstantHashValue(12)
        GoTo StartPath
NextField:
        ' fieldState uses ConstantHashValue(637), pathState ConstantHashValue(636) and
        ' dispatchState ConstantHashValue(271); a literal written to fieldState XOR
        ' ConstantHashValue(637) names the next SetField case.
        fieldState = fieldState Xor ConstantHashValue(637)
        GoTo ResetPath
NextPath:
        pathState = pathState Xor ConstantHashValue(636)
        GoTo ResetDispatch
Dispatch:
        dispatchState = dispatchState Xor ConstantHashValue(271)
        Select Case dispatchState
            Case 178
                GoTo ResetPath
            Case 179
                Select Case pathState
                    Case 182
                        GoTo SetField
                    Case 183
                        GoTo StartPath
                    Case 184
                        GoTo ResumeField
                End Select
                dispatchState = 29
                GoTo Dispatch
            Case 180
                GoTo NextPath
        End Select
ResetDispatch:
        dispatchState = ConstantHashValue(30)
        GoTo Dispatch
ResetPath:
        pathState = ConstantHashValue(8)
        dispatchState = 27
        GoTo Dispatch
SetField:
        ' Derived fields read others, so the chain must assign L0 and Linc before L1, Linc0 before
        ' W1, W2 and L3, and L3, L2, L4, L5 before the next in that order. With d = Linc0 +
        ' ConstantHashValue(15): L3 = L1 + d - ConstantHashValue(88), L2 = L3 + d, L4 = L3 + 2d,
        ' L5 = L3 + 3d and L6 = L3 + 4d, so L2 lies one step past L3.
        Select Case fieldState
            Case 170
                cluster.L5 = cluster.L4 + cluster.Linc0 + ConstantHashValue(15)
                fieldState = 5
                GoTo NextField
            Case 171
                cluster.L3 = cluster.L1 + cluster.Linc0 + ConstantHashValue(15) - ConstantHashValue(88)
                fieldState = 0
                GoTo NextField
            Case 172
                ' W2 = Linc0 - ConstantHashValue(15) and W1 = Linc0 - ConstantHashValue(107), so
                ' changing Linc0 changes both by the same amount.
                cluster.W2 = cluster.Linc0 - ConstantHashValue(15)
                fieldState = 8
                GoTo NextField
            Case 173
                cluster.iChLb = ConstantHashValue(190)
                fieldState = 3
                GoTo NextField
            Case 174
                ' Slot bases are fixed table entries; the row helpers add rowNumber to them, so
                ' two bases closer than the row count would make rows overwrite each other's
                ' slots.
                cluster.iRh = ConstantHashValue(191)
                fieldState = 6
                GoTo NextField
            Case 175
                cluster.L0 = ConstantHashValue(0)
                fieldState = 9
                GoTo NextField
            Case 176
                cluster.iSetLb = ConstantHashValue(160)
                fieldState = 14
                GoTo NextField
            Case 177
                cluster.Linc0 = ConstantHashValue(420)
                fieldState = 2
                GoTo NextField
            Case 178
                cluster.iMhLb = ConstantHashValue(2774)
                fieldState = 4
                GoTo NextField
            Case 179
                cluster.iMh = ConstantHashValue(306)
                fieldState = 13
                GoTo NextField
            Case 180
                cluster.iKhLb = ConstantHashValue(2773)
                fieldState = ConstantHashValue(4)
                GoTo NextField
            Case 181
                cluster.iCh = ConstantHashValue(137)
                fieldState = 21
                GoTo NextField
            Case 182
                cluster.iSN = ConstantHashValue(116)
                fieldState = 22
                GoTo NextField
            Case 183
                cluster.iKh = ConstantHashValue(316)
                fieldState = 11
                GoTo NextField
            Case 184
                cluster.L2 = cluster.L3 + cluster.Linc0 + ConstantHashValue(15)
                fieldState = 120
                GoTo NextField
            Case 185
                cluster.Linc = ConstantHashValue(141)
                fieldState = 23
                GoTo NextField
            Case 186
                cluster.L1 = cluster.L0 + cluster.Linc
                fieldState = 19
                GoTo NextField
            Case 187
                cluster.iPhLb = ConstantHashValue(416)
                fieldState = 12
                GoTo NextField
            Case 188
                cluster.iRhLb = ConstantHashValue(2399)
                fieldState = 121
                GoTo NextField
            Case 189
                cluster.L6 = cluster.L5 + cluster.Linc0 + ConstantHashValue(15)
                fieldState = 7
                GoTo NextField
            Case 190
                cluster.iPh = ConstantHashValue(158)
                fieldState = 15
                GoTo NextField
            Case 191
                cluster.W1 = cluster.Linc0 - ConstantHashValue(107)
                fieldState = 20
                GoTo NextField
            Case 192
                cluster.L4 = cluster.L2 + cluster.Linc0 + ConstantHashValue(15)
                fieldState = 18
                GoTo NextField
            Case 193
                Return
            ' A fieldState with no case sends control back through NextPath with pathState 7 and
            ' re-enters dispatch rather than leaving the Sub.
            Case Else
                pathState = 7
                GoTo NextPath
        End Select
StartPath:
        ' StartPath seeds fieldState with ConstantHashValue(1), which decodes through
        ' ConstantHashValue(637) to the first field assigned.
        fieldState = ConstantHashValue(1)
        pathState = 8
        GoTo NextPath
ResumeField:
        GoTo NextField
    End Sub
End Module
