''' <summary>
''' Fills a string array with formatted panel pieces for one of five fixed layouts chosen by
''' layoutId, and returns the layout's style name and upper index through ByRef arguments. Each case
''' swaps in a fresh array, then calls formatting and button-building methods on the panel and
''' stores each returned string at a fixed slot. Helper routines in PanelLayoutHelper and
''' ButtonSetLoader receive the same array and panel partway through. Slot assignments are
''' interleaved with page save, backup, restore, margin and row-height calls on the panel, so an
''' assignment's position relative to those calls is part of the layout. Case 945 builds a smaller
''' layout, while the other four share one message-layout sequence that differs only in some numbers
''' and strings.
''' </summary>
Module LayoutBuilder5
    ''' <summary>
    ''' Every parameter is ByRef, but only styleName, upperBound and items are assigned. layoutId is
    ''' read once by the Select Case and never written.
    ''' </summary>
    Public Sub BuildLayout(ByRef layoutId As Integer, ByRef styleName As String, ByRef upperBound As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' These five Case values are the only layouts built, and there is no Case Else. Any other
        ' layoutId returns with styleName, upperBound and items exactly as the caller supplied
        ' them, which can include an array that was never allocated.
        Select Case layoutId
            ' Case 945 is the only case that calls LayoutDefault, BuildLabelForIndex,
            ' BuildMessageFrame and BuildFullButtonBasic. It builds no message, timeframe or
            ' category controls.
            Case 945
                ' Every case writes this same style name. Only upperBound and the array contents
                ' differ between layouts.
                styleName = "lnPASS"
                upperBound = 298
                ' ReDim without Preserve drops whatever array the caller passed in. Because items
                ' is ByRef, the caller's variable now points at the new one. The array is sized
                ' to the highest slot written below, 356, while upperBound stays 298.
                ReDim items(356)
                ' Case 945, 1869, 1525 and 3676 all call SetPageVisibility with three arguments
                ' here. Only case 2353 calls SetPageLayout, which takes an extra 242.
                panel.SetPageVisibility(364, 160, True)
                ' In this layout the value cell sits in slot 1. The four message layouts put their
                ' value cell in the top slot, 1880, instead.
                items(1) = panel.FormatCellWithValue(1, 5609, panel.GetSetting("VOID", ""), 137)
                items(296) = panel.FormatPlain("*")
                items(6) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "OK", 1, 1869, 1502, "", 338)
                items(23) = panel.FormatPlain("*")
                items(21) = panel.FormatPlain("Teacher Abbreviation")
                items(272) = panel.FormatPlain("|")
                ' The Teacher and StudentVb range buttons open every case. Here the student
                ' button's last argument is 176, while the four message layouts pass 3998.
                items(25) = panel.BuildRangeButton(Enums._RangeType.Teacher, "Teacher Faculty", "HR", 174, 175)
                items(24) = panel.BuildRangeButton(Enums._RangeType.StudentVb, "Students", "STU", 43, 176)
                items(273) = panel.FormatPlain("*")
                ' StringTable.GetString supplies this label by numeric key. The same key is reused
                ' as the value of the Schedule radio button at items(115) near the end of this
                ' case.
                items(8) = panel.BuildRangeButton(Enums._RangeType.ScheduleSimple, StringTable.GetString(3348841), "SCES", 274, 3125)
                items(282) = panel.FormatPlain("|")
                items(28) = panel.BuildToolButtonBasic(Enums._ToolButton.CalendarPeriodEndings)
                items(107) = panel.BuildRangeButton(Enums._RangeType.GradeInfo, "Grading", "STU", 332, 5610)
                items(9) = panel.BuildRangeButton(Enums._RangeType.TestInfo, "Tests {all}", "TEST", 253, 5611)
                panel.SetPadding(98, 206)
                items(304) = panel.FormatPlain("|")
                items(3) = panel.BuildLabelTextBasic("PASS_2025 Help", 1, 207)
                ' The argument 109 equals the slot that the message frame fills inside the group
                ' just below. If either number is renumbered, keep the two equal.
                items(30) = panel.BuildLabelForIndex(109)
                ' BeginGroup and EndGroup wrap exactly one item here, and each case has exactly
                ' one such pair around a single item.
                panel.BeginGroup()
                items(109) = panel.BuildMessageFrame()
                panel.EndGroup()
                ' LayoutDefault receives the array after the slots above are set and before the
                ' labels and titles below are written. Any slot it fills that this case assigns
                ' afterwards ends up holding this case's value, because the later assignment
                ' replaces the earlier one.
                PanelLayoutHelper.LayoutDefault(0, items, panel)
                ' BuildLabelA, BuildLabelC, FormatDefault and BuildLabelB come in this order in
                ' every case. C always lands in slot 98, while A and B use 11 and 27 here and 191
                ' and 678 in the message layouts.
                items(11) = panel.BuildLabelA()
                items(98) = panel.BuildLabelC()
                ' FormatDefault always goes into items(upperBound): 298 here and
                ' 708 in the message layouts. If upperBound changes, move this index with it.
                items(298) = panel.FormatDefault()
                items(27) = panel.BuildLabelB()
                items(136) = panel.TextHeadingC()
                ' The seven titles in this case pass zeros for their last three arguments. The
                ' message layouts pass padLeft, 0, and then either padLeftx or mBoxHeight.
                ' Students and Grading each get two titles, at slots 112 and 10 and at slots 102
                ' and 113.
                items(65) = panel.MakeTitle("Teacher Faculty", 15, 210, 211, 0, 0, 0)
                items(66) = panel.MakeTitle(StringTable.GetString(3349016), 15, 210, 211, 0, 0, 0)
                items(102) = panel.MakeTitle("Grading", 15, 210, 211, 0, 0, 0)
                items(116) = panel.MakeTitle("Tests", 15, 210, 211, 0, 0, 0)
                items(112) = panel.MakeTitle("Students", 15, 210, 211, 0, 0, 0)
                items(10) = panel.MakeTitle("Students", 15, 210, 211, 0, 0, 0)
                items(113) = panel.MakeTitle("Grading", 15, 210, 211, 0, 0, 0)
                items(307) = panel.FormatPlain("|")
                ' The toolbar base button has the same arguments in every case; only its slot
                ' moves, from 48 here to 236 in the message layouts.
                items(48) = panel.BuildSpacedButtonSimple(Enums._ButtonType.ToolBarBase, "", "", 216, 187, 0, 141)
                ' The last argument, 85, is also the slot of the first radio button written at the
                ' end of this case, after LayoutPanel returns. The message layouts pair 218 with
                ' their items(218) radio button in the same way.
                PanelLayoutHelper.LayoutPanel(5612, items, panel, 85)
                panel.SetPadding(218, 309)
                items(64) = panel.TextHeadingE()
                panel.SetMargins(137, 206)
                ' Footers pass 219 where titles pass 211 and keep the other leading arguments. The
                ' Teacher Faculty footer takes slot 356, the top of this case's array.
                items(356) = panel.MakeFooter("Teacher Faculty", 15, 210, 219, 0, 0, 0)
                items(198) = panel.MakeFooter("Students", 15, 210, 219, 0, 0, 0)
                items(199) = panel.MakeFooter(StringTable.GetString(3349016), 15, 210, 219, 0, 0, 0)
                items(221) = panel.MakeFooter("Tests", 15, 210, 219, 0, 0, 0)
                items(121) = panel.FormatPlain("*")
                ' SavePage comes after the footers and before SetMargins(137, 309) and the radio
                ' buttons. This matches where the message layouts place SavePage ahead of their
                ' radio-button block.
                panel.SavePage()
                panel.SetMargins(137, 309)
                ' Six radio buttons close this layout, each with a display label followed by a
                ' value. The message layouts build theirs with BuildButtonBasic, which takes two
                ' extra trailing numbers.
                items(85) = panel.BuildFullButtonBasic(Enums._ButtonType.RadioButton, "Students", "students")
                items(51) = panel.BuildFullButtonBasic(Enums._ButtonType.RadioButton, "Teacher Faculty", "Teacher Faculty")
                items(115) = panel.BuildFullButtonBasic(Enums._ButtonType.RadioButton, "Schedule", StringTable.GetString(3348841))
                items(58) = panel.BuildFullButtonBasic(Enums._ButtonType.RadioButton, "Grading", "Students")
                items(56) = panel.BuildFullButtonBasic(Enums._ButtonType.RadioButton, "Course Definitions", "course definitions")
                items(60) = panel.BuildFullButtonBasic(Enums._ButtonType.RadioButton, "Tests", "Tests")

            ' Case 2353 and case 1869 differ only in six places: the page call, the value cell's
            ' numbers, the label and number at items(335), padLeftx, mBoxHeight, and the number
            ' passed for items(55). When editing either case, keep the shared lines in step.
            Case 2353
                styleName = "lnPASS"
                upperBound = 708
                ' The array is sized to the highest slot written below, 1880, while upperBound
                ' stays 708, and FormatDefault fills items(708) further down.
                ReDim items(1880)
                panel.SetPageLayout(353, 160, 242, True)
                ' The value cell goes in slot 1880, the last element of the array. Its final
                ' argument is 191 here and 85 in the other three message layouts.
                items(1880) = panel.FormatCellWithValue(1, 5613, panel.GetSetting("VOID", ""), 191)
                items(7) = panel.FormatPlain("*")
                items(15) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "OK", 1, 3997, 3551, "", 338)
                items(523) = panel.FormatPlain("|")
                items(238) = panel.FormatPlain("*")
                items(9) = panel.BuildRangeButton(Enums._RangeType.Teacher, "Teacher Faculty", "HR", 174, 175)
                items(112) = panel.BuildRangeButton(Enums._RangeType.StudentVb, "Students", "STU", 43, 3998)
                ' padLeftm and btw are only passed on. btw goes to the MessageSecret tool button,
                ' and both btw and padLeftm go to the two ButtonSetLoader calls.
                Dim padLeftm As Integer = 212
                items(107) = panel.FormatPlain("|")
                items(113) = panel.FormatPlain("*")
                items(25) = panel.BuildRangeButton(Enums._RangeType.EnteredValueShort, "Student Identifiers for inclusion", "Identifiers", 2179, 2977)
                items(279) = panel.BuildRangeButton(Enums._RangeType.TestList, "Tests {all}", "Tests", 2179, 3999)
                ' btw is 1232 in every message layout. Cases 1525 and 3676 also pass btw - 3,
                ' which is 1229, for their tool button at items(27).
                Dim btw As Integer = 1232
                items(19) = panel.FormatPlain("*")
                items(631) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                ' The setting read here is passed unchanged as the sixth argument of the ADD
                ' MESSAGE button. The trailing space in that label is part of the text handed
                ' over.
                Dim tmp As String = panel.GetSetting("AddMessageFrame", "")
                items(2) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "ADD MESSAGE ", 0, 4000, 4001, tmp, 1290)
                items(198) = panel.BuildRangeButtonText(Enums._RangeType.Message, "Messages", "ANNC", 2897, 1940, "", 0, 0, 0)
                items(8) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "Active message(s)", "checked message", 4002, 1943, "", 160, 0, 0)
                items(104) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, "<", "|", 4003, 0, 0, 0)
                items(116) = panel.FormatPlain("|")
                items(335) = panel.BuildRangeButtonText(Enums._RangeType.Distributions2, "Select Message Categories", StringTable.GetString(3372658), 980, 5614, "", 0, 0, 0)
                items(118) = panel.BuildRangeButtonText(Enums._RangeType.Distributions2, StringTable.GetString(3372630), StringTable.GetString(3372658), 805, 5615, "", 0, 0, 0)
                ' Both ButtonSetLoader calls get the same array and panel with btw 1232 and
                ' padLeftm 212, with BuildButtons called first. They run after the message and
                ' category controls are in place and before the timeframe labels, and any slot
                ' that later lines assign ends up with the later value.
                ButtonSetLoader.BuildButtons(items, panel, btw, padLeftm)
                ButtonSetLoader.BuildSecondaryButtons(items, panel, btw, padLeftm)
                ' SetPadding(85, 1309) and the timeframe label block that follows are identical in
                ' all four message layouts.
                panel.SetPadding(85, 1309)
                items(245) = panel.FormatPlain("|")
                ' The start-date label passes 1 and the end-date label passes 0 as the middle
                ' argument. Both share the final 2038.
                items(681) = panel.BuildLabelTextBasic("Operational Timeframe Start Date", 1, 2038)
                items(633) = panel.BuildLabelTextBasic("End Date", 0, 2038)
                items(30) = panel.BuildLabelTextSimple("Display Timeframe Setting(short)", 1, 2210, panel.GetSetting("TimeFrameDisplayModeShort", ""))
                panel.BeginGroup()
                ' The single grouped item is a radio button with an empty label whose last three
                ' arguments are 206, 659 and 1. Every other BuildButtonSimple call in the message
                ' layouts ends with 160, 0, 0.
                items(271) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "", StringTable.GetString(3372658), 2036, 2211, "", 206, 659, 1)
                panel.EndGroup()
                items(191) = panel.BuildLabelA()
                items(98) = panel.BuildLabelC()
                items(708) = panel.FormatDefault()
                items(678) = panel.BuildLabelB()
                ' These three locals feed only the title and footer calls below. padLeft is the
                ' fifth argument of each call, and the seventh is padLeftx for the first group and
                ' mBoxHeight for the group built after SetRowHeight(708).
                Dim padLeftx As Integer = 206
                Dim mBoxHeight As Integer = 32
                Dim padLeft As Integer = 206
                items(309) = panel.TextHeadingC()
                ' SavePage precedes the first five titles. BackupPage(True) and RestorePage then
                ' come as a pair before the row height is set to 708.
                panel.SavePage()
                items(3) = panel.MakeTitle("Teacher Faculty", 15, 210, 211, padLeft, 0, padLeftx)
                items(48) = panel.MakeTitle("Students", 15, 210, 211, padLeft, 0, padLeftx)
                items(64) = panel.MakeTitle(StringTable.GetString(3372874), 15, 210, 211, padLeft, 0, padLeftx)
                items(26) = panel.MakeTitle(StringTable.GetString(3372877), 15, 210, 211, padLeft, 0, padLeftx)
                items(4) = panel.MakeTitle("Message Category", 15, 210, 211, padLeft, 0, padLeftx)
                ' RestoreBackup(True) closes this block after the four titles that follow, and
                ' SetRowHeight(0) comes next. The same BackupPage, RestorePage, RestoreBackup
                ' shape wraps the second radio-button block at the end of the case.
                panel.BackupPage(True)
                panel.RestorePage()
                panel.SetRowHeight(708)
                ' These four titles pass mBoxHeight as their seventh argument, 32 in this case and
                ' 95 in the other message layouts. The five titles above passed padLeftx, 206
                ' here.
                items(18) = panel.MakeTitle("Message Body", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(121) = panel.MakeTitle("Comment(s)", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(1) = panel.MakeTitle("Time Frame {From}", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(12) = panel.MakeTitle("Time Frame {To}", 15, 210, 211, padLeft, 0, mBoxHeight)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)
                panel.SetRowHeight(0)
                items(1009) = panel.FormatPlain("|")
                items(236) = panel.BuildSpacedButtonSimple(Enums._ButtonType.ToolBarBase, "", "", 216, 187, 0, 141)
                ' LayoutPanel gets 5616 here and in case 1869, while cases 1525 and 3676 pass 4047
                ' and 5620. The last argument, 218, matches the radio-button slot written near the
                ' end of the case.
                PanelLayoutHelper.LayoutPanel(5616, items, panel, 218)
                panel.SetPadding(149, 309)
                items(166) = panel.TextHeadingE()
                ' The footer block mirrors the titles. SavePage is followed by three footers using
                ' padLeftx, then RestorePage and a row height of 708 for four footers using
                ' mBoxHeight. Unlike the title block, no BackupPage or RestoreBackup surrounds it.
                panel.SavePage()
                items(24) = panel.MakeFooter("Teacher Faculty", 15, 210, 219, padLeft, 0, padLeftx)
                items(41) = panel.MakeFooter("Students", 15, 210, 219, padLeft, 0, padLeftx)
                ' Slot 644 holds the footer for the same string-table text whose title sits at
                ' slot 26. Titles and footers for the same text use unrelated slot numbers, so
                ' each has to be located separately.
                items(644) = panel.MakeFooter(StringTable.GetString(3372877), 15, 210, 219, padLeft, 0, padLeftx)
                panel.RestorePage()
                panel.SetRowHeight(708)
                items(204) = panel.MakeFooter("Message Body", 15, 210, 219, padLeft, 0, mBoxHeight)
                items(65) = panel.MakeFooter("Comment(s)", 15, 210, 219, padLeft, 0, mBoxHeight)
                items(203) = panel.MakeFooter("Time Frame {From}", 15, 210, 219, padLeft, 0, mBoxHeight)
                items(249) = panel.MakeFooter("Time Frame {To}", 15, 210, 219, padLeft, 0, mBoxHeight)
                panel.SetRowHeight(0)
                items(1000) = panel.FormatPlain("*")
                ' The radio-button block starts from a fresh SavePage. Each button ends with 223,
                ' and the fourth argument differs from button to button.
                panel.SavePage()
                items(59) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Faculty", "Teacher Abbreviation", 224, 223)
                items(117) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Students", "Student Abbreviation", 225, 223)
                items(115) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3372874), "Message Subject", 2681, 223)
                items(218) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3372877), "Message Category", 4009, 223)
                items(54) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Targeted", "Targeted", 2912, 223)
                items(262) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Timeframe from Date", "Start of Sort", 4010, 223)
                items(55) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3360997), StringTable.GetString(3360997), 5617, 223)
                ' The buttons after this point are built with row height 71 and left margin 338.
                ' RestoreBackup(True) and SetRowHeight(0) end the block, and no later call in this
                ' case sets the left margin again.
                panel.BackupPage(True)
                panel.RestorePage()
                panel.SetRowHeight(71)
                panel.SetLeftMargin(338)
                items(51) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment(s)", "Active Comments of messages", 814, 223)
                items(60) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Time Frame {From}", "Message Body", 2913, 223)
                ' Slots 527 and 11 get buttons with the same value and the same number, 2914. They
                ' differ only in the label, Comment versus Comments.
                items(527) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment", "Comments for Messages", 2914, 223)
                items(11) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comments", "Comments for Messages", 2914, 223)
                items(526) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Recipients of Message ", "Targeted recipients of Messages", 4016, 223)
                items(49) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Message Subjects", "Message Subjects", 4017, 223)
                items(261) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Abbreviation", "Teacher Abbreviation", 224, 223)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)

            Case 1869
                styleName = "lnPASS"
                upperBound = 708
                ReDim items(1880)
                ' This case uses SetPageVisibility with three arguments, where case 2353 uses
                ' SetPageLayout with the extra 242.
                panel.SetPageVisibility(353, 160, True)
                ' The value cell's numbers are 5618 and 85 here, against 5613 and 191 in case
                ' 2353.
                items(1880) = panel.FormatCellWithValue(1, 5618, panel.GetSetting("VOID", ""), 85)
                items(7) = panel.FormatPlain("*")
                items(15) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "OK", 1, 3997, 3551, "", 338)
                items(523) = panel.FormatPlain("|")
                items(238) = panel.FormatPlain("*")
                items(9) = panel.BuildRangeButton(Enums._RangeType.Teacher, "Teacher Faculty", "HR", 174, 175)
                items(112) = panel.BuildRangeButton(Enums._RangeType.StudentVb, "Students", "STU", 43, 3998)
                Dim padLeftm As Integer = 212
                items(107) = panel.FormatPlain("|")
                items(113) = panel.FormatPlain("*")
                items(25) = panel.BuildRangeButton(Enums._RangeType.EnteredValueShort, "Student Identifiers for inclusion", "Identifiers", 2179, 2977)
                items(279) = panel.BuildRangeButton(Enums._RangeType.TestList, "Tests {all}", "Tests", 2179, 3999)
                Dim btw As Integer = 1232
                items(19) = panel.FormatPlain("*")
                items(631) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                Dim tmp As String = panel.GetSetting("AddMessageFrame", "")
                items(2) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "ADD MESSAGE ", 0, 4000, 4001, tmp, 1290)
                items(198) = panel.BuildRangeButtonText(Enums._RangeType.Message, "Messages", "ANNC", 2897, 1940, "", 0, 0, 0)
                items(8) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "Active message(s)", "checked message", 4002, 1943, "", 160, 0, 0)
                items(104) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, "<", "|", 4003, 0, 0, 0)
                items(116) = panel.FormatPlain("|")
                ' The category button label here drops the word Select and passes 5006 instead of
                ' 5614. The button at items(118) right after it is unchanged.
                items(335) = panel.BuildRangeButtonText(Enums._RangeType.Distributions2, "Message Categories", StringTable.GetString(3372658), 980, 5006, "", 0, 0, 0)
                items(118) = panel.BuildRangeButtonText(Enums._RangeType.Distributions2, StringTable.GetString(3372630), StringTable.GetString(3372658), 805, 5615, "", 0, 0, 0)
                ButtonSetLoader.BuildButtons(items, panel, btw, padLeftm)
                ButtonSetLoader.BuildSecondaryButtons(items, panel, btw, padLeftm)
                panel.SetPadding(85, 1309)
                items(245) = panel.FormatPlain("|")
                items(681) = panel.BuildLabelTextBasic("Operational Timeframe Start Date", 1, 2038)
                items(633) = panel.BuildLabelTextBasic("End Date", 0, 2038)
                items(30) = panel.BuildLabelTextSimple("Display Timeframe Setting(short)", 1, 2210, panel.GetSetting("TimeFrameDisplayModeShort", ""))
                panel.BeginGroup()
                items(271) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "", StringTable.GetString(3372658), 2036, 2211, "", 206, 659, 1)
                panel.EndGroup()
                items(191) = panel.BuildLabelA()
                items(98) = panel.BuildLabelC()
                items(708) = panel.FormatDefault()
                items(678) = panel.BuildLabelB()
                ' With padLeftx 146 and mBoxHeight 95, the first title group and first footers get
                ' 146 as their seventh argument, and the row-height-708 groups get 95. Case 2353
                ' uses 206 and 32 for the same positions.
                Dim padLeftx As Integer = 146
                Dim mBoxHeight As Integer = 95
                Dim padLeft As Integer = 206
                items(309) = panel.TextHeadingC()
                panel.SavePage()
                items(3) = panel.MakeTitle("Teacher Faculty", 15, 210, 211, padLeft, 0, padLeftx)
                items(48) = panel.MakeTitle("Students", 15, 210, 211, padLeft, 0, padLeftx)
                items(64) = panel.MakeTitle(StringTable.GetString(3372874), 15, 210, 211, padLeft, 0, padLeftx)
                items(26) = panel.MakeTitle(StringTable.GetString(3372877), 15, 210, 211, padLeft, 0, padLeftx)
                items(4) = panel.MakeTitle("Message Category", 15, 210, 211, padLeft, 0, padLeftx)
                panel.BackupPage(True)
                panel.RestorePage()
                panel.SetRowHeight(708)
                items(18) = panel.MakeTitle("Message Body", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(121) = panel.MakeTitle("Comment(s)", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(1) = panel.MakeTitle("Time Frame {From}", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(12) = panel.MakeTitle("Time Frame {To}", 15, 210, 211, padLeft, 0, mBoxHeight)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)
                panel.SetRowHeight(0)
                items(1009) = panel.FormatPlain("|")
                items(236) = panel.BuildSpacedButtonSimple(Enums._ButtonType.ToolBarBase, "", "", 216, 187, 0, 141)
                ' LayoutPanel receives the same 5616 and 218 as in case 2353, so the slot pairing
                ' with items(218) holds here too.
                PanelLayoutHelper.LayoutPanel(5616, items, panel, 218)
                panel.SetPadding(149, 309)
                items(166) = panel.TextHeadingE()
                panel.SavePage()
                items(24) = panel.MakeFooter("Teacher Faculty", 15, 210, 219, padLeft, 0, padLeftx)
                items(41) = panel.MakeFooter("Students", 15, 210, 219, padLeft, 0, padLeftx)
                items(644) = panel.MakeFooter(StringTable.GetString(3372877), 15, 210, 219, padLeft, 0, padLeftx)
                panel.RestorePage()
                panel.SetRowHeight(708)
                items(204) = panel.MakeFooter("Message Body", 15, 210, 219, padLeft, 0, mBoxHeight)
                items(65) = panel.MakeFooter("Comment(s)", 15, 210, 219, padLeft, 0, mBoxHeight)
                items(203) = panel.MakeFooter("Time Frame {From}", 15, 210, 219, padLeft, 0, mBoxHeight)
                items(249) = panel.MakeFooter("Time Frame {To}", 15, 210, 219, padLeft, 0, mBoxHeight)
                panel.SetRowHeight(0)
                items(1000) = panel.FormatPlain("*")
                panel.SavePage()
                items(59) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Faculty", "Teacher Abbreviation", 224, 223)
                items(117) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Students", "Student Abbreviation", 225, 223)
                items(115) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3372874), "Message Subject", 2681, 223)
                items(218) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3372877), "Message Category", 4009, 223)
                items(54) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Targeted", "Targeted", 2912, 223)
                items(262) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Timeframe from Date", "Start of Sort", 4010, 223)
                ' This is the only radio button in the block that differs from case 2353, passing
                ' 5619 in place of 5617.
                items(55) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3360997), StringTable.GetString(3360997), 5619, 223)
                panel.BackupPage(True)
                panel.RestorePage()
                panel.SetRowHeight(71)
                panel.SetLeftMargin(338)
                items(51) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment(s)", "Active Comments of messages", 814, 223)
                items(60) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Time Frame {From}", "Message Body", 2913, 223)
                items(527) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment", "Comments for Messages", 2914, 223)
                items(11) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comments", "Comments for Messages", 2914, 223)
                items(526) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Recipients of Message ", "Targeted recipients of Messages", 4016, 223)
                items(49) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Message Subjects", "Message Subjects", 4017, 223)
                items(261) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Abbreviation", "Teacher Abbreviation", 224, 223)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)

            ' Cases 1525 and 3676 extend the message layout before the shared ADD MESSAGE block.
            ' They add a header setting, extra MessageSecret tool buttons, two ActionButtonLarge
            ' buttons driven by settings, and two identifier ranges.
            Case 1525
                styleName = "lnPASS"
                upperBound = 708
                ReDim items(1880)
                panel.SetPageVisibility(353, 160, True)
                ' The header key comes from the string table, and its setting goes straight into
                ' the value cell. This cell uses 3996 where the first two message layouts use 5613
                ' or 5618 with the fixed VOID key.
                Dim headerSetting As String = panel.GetSetting(StringTable.GetString(3358766), "")
                items(1880) = panel.FormatCellWithValue(1, 3996, headerSetting, 85)
                items(523) = panel.FormatPlain("|")
                items(238) = panel.FormatPlain("*")
                items(9) = panel.BuildRangeButton(Enums._RangeType.Teacher, "Teacher Faculty", "HR", 174, 175)
                items(112) = panel.BuildRangeButton(Enums._RangeType.StudentVb, "Students", "STU", 43, 3998)
                Dim btw As Integer = 1232
                Dim padLeftm As Integer = 212
                items(107) = panel.FormatPlain(StringTable.GetString(3387449))
                items(113) = panel.FormatPlain(StringTable.GetString(3387418))
                ' Slots 173 and 810 get identical MessageSecret tool buttons, and slot 631 gets a
                ' third copy further down. All three pass btw, 1232, and 1936.
                items(173) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                items(810) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                items(23) = panel.BuildButtonWithHeight(Enums._ButtonType.RadioButton, StringTable.GetString(3388552), "ANNC", 454, 1613, 149)
                ' frameSetting and groupSetting are each read once and passed as the sixth
                ' argument of an ActionButtonLarge button, at items(21) and items(258). Both
                ' buttons take their label from the same key, 3359011.
                Dim frameSetting As String = panel.GetSetting(StringTable.GetString(3388649), "")
                items(21) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, StringTable.GetString(3359011), 0, 4020, 1246, frameSetting, 316)
                ' The radio buttons at slots 110, 213 and 170 all pass 175 as the fourth argument
                ' and end with the usual 160, 0, 0.
                items(110) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3388853), StringTable.GetString(3388829), 175, 1589, "", 160, 0, 0)
                items(213) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3388822), StringTable.GetString(3388907), 175, 1458, "", 160, 0, 0)
                ' Both identifier ranges use EnteredValueShort with 2179, like the single
                ' identifier range in cases 2353 and 1869. Here they sit at slots 147 and 119
                ' instead of slot 25.
                items(147) = panel.BuildRangeButton(Enums._RangeType.EnteredValueShort, StringTable.GetString(3358846), "Identifiers", 2179, 1456)
                items(119) = panel.BuildRangeButton(Enums._RangeType.EnteredValueShort, StringTable.GetString(3358807), "Identifiers", 2179, 1569)
                items(111) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3358852), "|", 1442, 0, 0, 0)
                Dim groupSetting As String = panel.GetSetting(StringTable.GetString(3359039), "")
                items(258) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, StringTable.GetString(3359011), 0, 4021, 4022, groupSetting, 353)
                items(170) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3389297), StringTable.GetString(3388907), 175, 1571, "", 160, 0, 0)
                items(103) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3389411), "|", 1579, 0, 0, 0)
                items(19) = panel.FormatPlain("*")
                items(631) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                Dim tmp As String = panel.GetSetting("AddMessageFrame", "")
                items(2) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "ADD MESSAGE ", 0, 4000, 4001, tmp, 1290)
                items(198) = panel.BuildRangeButtonText(Enums._RangeType.Message, "Messages", "ANNC", 2897, 1940, "", 0, 0, 0)
                items(8) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "Active message(s)", "checked message", 4002, 1943, "", 160, 0, 0)
                items(104) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3360728), "|", 4003, 0, 0, 0)
                items(116) = panel.FormatPlain("|")
                ' items(16) holds string-table text passed through FormatRaw, the only FormatRaw
                ' call in this case. Case 3676 reads a different key for this slot.
                items(16) = panel.FormatRaw(StringTable.GetString(3391352))
                ' btw - 3 evaluates to 1232 - 3 = 1229, so this tool button is passed three less
                ' than the other MessageSecret buttons, together with 2198 in place of 1936.
                items(27) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw - 3, 2198)
                panel.GetSetting(StringTable.GetString(3389527), "")
                items(108) = panel.BuildTypedButtonSimple(Enums._ButtonType.ActionButtonLarge, StringTable.GetString(3389764), 0, 2661, 1581, StringTable.GetString(3388542), 316, 0, 0)
                items(109) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3388534), StringTable.GetString(3388585), 175, 1583, "", 160, 0, 0)
                items(114) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3388983), "|", 1585, 0, 0, 0)
                items(118) = panel.BuildRangeButtonText(Enums._RangeType.Distributions2, StringTable.GetString(3372630), StringTable.GetString(3372658), 805, 5615, "", 0, 0, 0)
                ButtonSetLoader.BuildButtons(items, panel, btw, padLeftm)
                ButtonSetLoader.BuildSecondaryButtons(items, panel, btw, padLeftm)
                panel.SetPadding(85, 1309)
                items(245) = panel.FormatPlain("|")
                items(681) = panel.BuildLabelTextBasic("Operational Timeframe Start Date", 1, 2038)
                items(633) = panel.BuildLabelTextBasic("End Date", 0, 2038)
                items(30) = panel.BuildLabelTextSimple("Display Timeframe Setting(short)", 1, 2210, panel.GetSetting("TimeFrameDisplayModeShort", ""))
                panel.BeginGroup()
                items(271) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "", StringTable.GetString(3372658), 2036, 2211, "", 206, 659, 1)
                panel.EndGroup()
                items(191) = panel.BuildLabelA()
                items(98) = panel.BuildLabelC()
                items(708) = panel.FormatDefault()
                items(678) = panel.BuildLabelB()
                ' padLeftx starts at 146 for the title groups and is set to 141 before the
                ' footers. As a result, the titles are passed 146 and the footers 141.
                Dim padLeftx As Integer = 146
                Dim mBoxHeight As Integer = 95
                Dim padLeft As Integer = 206
                items(309) = panel.TextHeadingC()
                panel.SavePage()
                items(3) = panel.MakeTitle("Teacher Faculty", 15, 210, 211, padLeft, 0, padLeftx)
                items(48) = panel.MakeTitle("Students", 15, 210, 211, padLeft, 0, padLeftx)
                items(64) = panel.MakeTitle(StringTable.GetString(3391180), 15, 210, 211, padLeft, 0, padLeftx)
                items(26) = panel.MakeTitle(StringTable.GetString(3391175), 15, 210, 211, padLeft, 0, padLeftx)
                items(4) = panel.MakeTitle("Message Category", 15, 210, 211, padLeft, 0, padLeftx)
                ' As in the earlier message layouts, BackupPage(True), RestorePage and a row
                ' height of 708 bracket four titles. Here the first of those titles takes its text
                ' from the string table.
                panel.BackupPage(True)
                panel.RestorePage()
                panel.SetRowHeight(708)
                items(18) = panel.MakeTitle(StringTable.GetString(3389308), 15, 210, 211, padLeft, 0, mBoxHeight)
                items(121) = panel.MakeTitle("Comment(s)", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(1) = panel.MakeTitle("Time Frame {From}", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(12) = panel.MakeTitle("Time Frame {To}", 15, 210, 211, padLeft, 0, mBoxHeight)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)
                panel.SetRowHeight(0)
                items(1009) = panel.FormatPlain("|")
                items(236) = panel.BuildSpacedButtonSimple(Enums._ButtonType.ToolBarBase, "", "", 216, 187, 0, 141)
                ' LayoutPanel is passed 4047 in this case. The last argument, 218, again matches
                ' the radio-button slot filled below.
                PanelLayoutHelper.LayoutPanel(4047, items, panel, 218)
                panel.SetPadding(149, 309)
                items(166) = panel.TextHeadingE()
                panel.SavePage()
                ' Reassigning padLeftx to 141 affects only the footers that follow. mBoxHeight is
                ' set to 95, the value it already holds, and no footer in this case passes
                ' mBoxHeight.
                padLeftx = 141
                mBoxHeight = 95
                ' Unlike cases 2353 and 1869, these footers have no RestorePage or row-height-708
                ' block, and there is no Message Body footer. All six footers pass padLeftx,
                ' including Comment(s) and both time-frame footers.
                items(24) = panel.MakeFooter("Teacher Faculty", 15, 210, 219, padLeft, 0, padLeftx)
                items(41) = panel.MakeFooter("Students", 15, 210, 219, padLeft, 0, padLeftx)
                items(821) = panel.MakeFooter("Message Category", 15, 210, 219, padLeft, 0, padLeftx)
                items(65) = panel.MakeFooter("Comment(s)", 15, 210, 219, padLeft, 0, padLeftx)
                items(203) = panel.MakeFooter("Time Frame {From}", 15, 210, 219, padLeft, 0, padLeftx)
                items(249) = panel.MakeFooter("Time Frame {To}", 15, 210, 219, padLeft, 0, padLeftx)
                panel.SetRowHeight(0)
                items(1000) = panel.FormatPlain("*")
                ' SetLeftMargin(141) before SavePage appears only in this case; case 3676 goes
                ' straight to SavePage.
                panel.SetLeftMargin(141)
                panel.SavePage()
                items(59) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Faculty", "Teacher Abbreviation", 224, 223)
                items(117) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Students", "Student Abbreviation", 225, 223)
                ' Slot 50 is a radio-button slot that cases 2353 and 1869 do not fill, so this
                ' block has eight buttons before BackupPage instead of seven.
                items(115) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3391180), StringTable.GetString(3391168), 4024, 223)
                items(50) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3372874), "Message Subject", 4025, 223)
                items(218) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3391175), StringTable.GetString(3391264), 4026, 223)
                items(54) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Targeted", "Targeted", 2912, 223)
                items(262) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Timeframe from Date", "Start of Sort", 4010, 223)
                items(55) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3387531), StringTable.GetString(3387535), 2663, 223)
                panel.BackupPage(True)
                panel.RestorePage()
                ' The second radio block uses row height 136 here, against 71 in the other three
                ' message layouts.
                panel.SetRowHeight(136)
                panel.SetLeftMargin(338)
                items(51) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment(s)", "Active Comments of messages", 814, 223)
                items(60) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Time Frame {From}", "Message Body", 2913, 223)
                items(527) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment", "Comments for Messages", 2914, 223)
                items(11) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comments", "Comments for Messages", 2914, 223)
                items(526) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Recipients of Message ", "Targeted recipients of Messages", 4016, 223)
                items(49) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Message Subjects", "Message Subjects", 4017, 223)
                items(261) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Abbreviation", "Teacher Abbreviation", 224, 223)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)

            ' Case 3676 follows case 1525 line for line, except for a few numbers and string-table
            ' keys. The places where the two cases differ are noted below.
            Case 3676
                styleName = "lnPASS"
                upperBound = 708
                ReDim items(1880)
                panel.SetPageVisibility(353, 160, True)
                Dim headerSetting As String = panel.GetSetting(StringTable.GetString(3358766), "")
                items(1880) = panel.FormatCellWithValue(1, 3996, headerSetting, 85)
                items(523) = panel.FormatPlain("|")
                items(238) = panel.FormatPlain("*")
                items(9) = panel.BuildRangeButton(Enums._RangeType.Teacher, "Teacher Faculty", "HR", 174, 175)
                items(112) = panel.BuildRangeButton(Enums._RangeType.StudentVb, "Students", "STU", 43, 3998)
                Dim btw As Integer = 1232
                Dim padLeftm As Integer = 212
                items(107) = panel.FormatPlain(StringTable.GetString(3387449))
                items(113) = panel.FormatPlain(StringTable.GetString(3387418))
                items(173) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                items(810) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                ' This call passes 1559 where case 1525 passes 1613.
                items(23) = panel.BuildButtonWithHeight(Enums._ButtonType.RadioButton, StringTable.GetString(3388552), "ANNC", 454, 1559, 149)
                Dim frameSetting As String = panel.GetSetting(StringTable.GetString(3388649), "")
                items(21) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, StringTable.GetString(3359011), 0, 4020, 1246, frameSetting, 316)
                items(110) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3388853), StringTable.GetString(3388829), 175, 1589, "", 160, 0, 0)
                items(213) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3388822), StringTable.GetString(3388907), 175, 1458, "", 160, 0, 0)
                items(147) = panel.BuildRangeButton(Enums._RangeType.EnteredValueShort, StringTable.GetString(3358846), "Identifiers", 2179, 1456)
                items(119) = panel.BuildRangeButton(Enums._RangeType.EnteredValueShort, StringTable.GetString(3358807), "Identifiers", 2179, 1569)
                items(111) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3358852), "|", 1442, 0, 0, 0)
                Dim groupSetting As String = panel.GetSetting(StringTable.GetString(3359039), "")
                items(258) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, StringTable.GetString(3359011), 0, 4021, 4022, groupSetting, 353)
                items(170) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3389297), StringTable.GetString(3388907), 175, 1571, "", 160, 0, 0)
                items(103) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3389411), "|", 1579, 0, 0, 0)
                items(19) = panel.FormatPlain("*")
                items(631) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw, 1936)
                Dim tmp As String = panel.GetSetting("AddMessageFrame", "")
                items(2) = panel.BuildTypedButtonHeight(Enums._ButtonType.ActionButtonLarge, "ADD MESSAGE ", 0, 4000, 4001, tmp, 1290)
                items(198) = panel.BuildRangeButtonText(Enums._RangeType.Message, "Messages", "ANNC", 2897, 1940, "", 0, 0, 0)
                items(8) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "Active message(s)", "checked message", 4002, 1943, "", 160, 0, 0)
                items(104) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3360728), "|", 4003, 0, 0, 0)
                items(116) = panel.FormatPlain("|")
                ' The FormatRaw key differs from case 1525. The action button at items(108) passes
                ' 4753, 1593 and 306, where case 1525 uses 2661, 1581 and 316.
                items(16) = panel.FormatRaw(StringTable.GetString(3387742))
                items(27) = panel.BuildToolButton(Enums._ToolButton.MessageSecret, btw - 3, 2198)
                panel.GetSetting(StringTable.GetString(3389527), "")
                items(108) = panel.BuildTypedButtonSimple(Enums._ButtonType.ActionButtonLarge, StringTable.GetString(3387795), 0, 4753, 1593, StringTable.GetString(3388542), 306, 0, 0)
                items(109) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, StringTable.GetString(3387864), StringTable.GetString(3388585), 175, 1350, "", 160, 0, 0)
                items(114) = panel.BuildSpacedButtonSimple(Enums._ButtonType.CheckBox, StringTable.GetString(3388134), "|", 1352, 0, 0, 0)
                items(118) = panel.BuildRangeButtonText(Enums._RangeType.Distributions2, StringTable.GetString(3372630), StringTable.GetString(3372658), 805, 5615, "", 0, 0, 0)
                ButtonSetLoader.BuildButtons(items, panel, btw, padLeftm)
                ButtonSetLoader.BuildSecondaryButtons(items, panel, btw, padLeftm)
                panel.SetPadding(85, 1309)
                items(245) = panel.FormatPlain("|")
                items(681) = panel.BuildLabelTextBasic("Operational Timeframe Start Date", 1, 2038)
                items(633) = panel.BuildLabelTextBasic("End Date", 0, 2038)
                items(30) = panel.BuildLabelTextSimple("Display Timeframe Setting(short)", 1, 2210, panel.GetSetting("TimeFrameDisplayModeShort", ""))
                panel.BeginGroup()
                items(271) = panel.BuildButtonSimple(Enums._ButtonType.RadioButton, "", StringTable.GetString(3372658), 2036, 2211, "", 206, 659, 1)
                panel.EndGroup()
                items(191) = panel.BuildLabelA()
                items(98) = panel.BuildLabelC()
                items(708) = panel.FormatDefault()
                items(678) = panel.BuildLabelB()
                ' padLeftx is 141 from the start and is never reassigned, so titles and footers
                ' both get 141. In case 1525 the titles got 146.
                Dim padLeftx As Integer = 141
                Dim mBoxHeight As Integer = 95
                Dim padLeft As Integer = 206
                items(309) = panel.TextHeadingC()
                panel.SavePage()
                items(3) = panel.MakeTitle("Teacher Faculty", 15, 210, 211, padLeft, 0, padLeftx)
                items(48) = panel.MakeTitle("Students", 15, 210, 211, padLeft, 0, padLeftx)
                items(64) = panel.MakeTitle(StringTable.GetString(3391180), 15, 210, 211, padLeft, 0, padLeftx)
                items(26) = panel.MakeTitle(StringTable.GetString(3391175), 15, 210, 211, padLeft, 0, padLeftx)
                items(4) = panel.MakeTitle("Message Category", 15, 210, 211, padLeft, 0, padLeftx)
                panel.BackupPage(True)
                panel.RestorePage()
                panel.SetRowHeight(708)
                items(18) = panel.MakeTitle(StringTable.GetString(3378367), 15, 210, 211, padLeft, 0, mBoxHeight)
                items(121) = panel.MakeTitle("Comment(s)", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(1) = panel.MakeTitle("Time Frame {From}", 15, 210, 211, padLeft, 0, mBoxHeight)
                items(12) = panel.MakeTitle("Time Frame {To}", 15, 210, 211, padLeft, 0, mBoxHeight)
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)
                panel.SetRowHeight(0)
                items(1009) = panel.FormatPlain("|")
                items(236) = panel.BuildSpacedButtonSimple(Enums._ButtonType.ToolBarBase, "", "", 216, 187, 0, 141)
                ' LayoutPanel gets 5620 here, and the SetPadding call below uses 141 where the
                ' other three message layouts use 149.
                PanelLayoutHelper.LayoutPanel(5620, items, panel, 218)
                panel.SetPadding(141, 309)
                items(166) = panel.TextHeadingE()
                panel.SavePage()
                items(24) = panel.MakeFooter("Teacher Faculty", 15, 210, 219, padLeft, 0, padLeftx)
                items(41) = panel.MakeFooter("Students", 15, 210, 219, padLeft, 0, padLeftx)
                items(821) = panel.MakeFooter("Message Category", 15, 210, 219, padLeft, 0, padLeftx)
                items(65) = panel.MakeFooter("Comment(s)", 15, 210, 219, padLeft, 0, padLeftx)
                items(203) = panel.MakeFooter("Time Frame {From}", 15, 210, 219, padLeft, 0, padLeftx)
                items(249) = panel.MakeFooter("Time Frame {To}", 15, 210, 219, padLeft, 0, padLeftx)
                panel.SetRowHeight(0)
                items(1000) = panel.FormatPlain("*")
                panel.SavePage()
                items(59) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Faculty", "Teacher Abbreviation", 224, 223)
                items(117) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Students", "Student Abbreviation", 225, 223)
                ' The label keys for slots 115, 218 and 55 differ from case 1525, and slot 55
                ' passes 5621 instead of 2663.
                items(115) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3388064), StringTable.GetString(3391168), 4024, 223)
                items(50) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3372874), "Message Subject", 4025, 223)
                items(218) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3387601), StringTable.GetString(3391264), 4026, 223)
                items(54) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Targeted", "Targeted", 2912, 223)
                items(262) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Timeframe from Date", "Start of Sort", 4010, 223)
                items(55) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, StringTable.GetString(3387593), StringTable.GetString(3387593), 5621, 223)
                panel.BackupPage(True)
                panel.RestorePage()
                ' Row height 71 and left margin 338 match cases 2353 and 1869. This block's seven
                ' buttons fill the same slots as in the other message layouts.
                panel.SetRowHeight(71)
                panel.SetLeftMargin(338)
                items(51) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment(s)", "Active Comments of messages", 814, 223)
                items(60) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Time Frame {From}", "Message Body", 2913, 223)
                items(527) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comment", "Comments for Messages", 2914, 223)
                items(11) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Comments", "Comments for Messages", 2914, 223)
                items(526) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Recipients of Message ", "Targeted recipients of Messages", 4016, 223)
                items(49) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Message Subjects", "Message Subjects", 4017, 223)
                items(261) = panel.BuildButtonBasic(Enums._ButtonType.RadioButton, "Teacher Abbreviation", "Teacher Abbreviation", 224, 223)
                ' RestoreBackup(True) and SetRowHeight(0) end this layout as they end the other
                ' message layouts. After this, control leaves the Select Case with items,
                ' styleName and upperBound set.
                panel.RestoreBackup(True)
                panel.SetRowHeight(0)
        End Select
    End Sub
End Module
