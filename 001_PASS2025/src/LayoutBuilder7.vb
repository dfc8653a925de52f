' Builds one of several panel layouts as a caption plus an array of string entries, choosing the
' layout from the offset of layoutId against ConstantHashValue(1162). Offsets 1, 2, 3, 4 and 8
' have their own Case blocks, offset 0 jumps by GoTo to a block after the Select, and any other
' offset returns with every ByRef argument untouched. Each building path sizes items with ReDim,
' then fills slots through builder methods on panel, interleaved with calls that change its page
' state. Every building path hands the partly filled array and panel to
' PanelLayoutHelper.LayoutPanel midway and ends with RestoreBackup followed by
' SetRowHeight(ConstantHashValue(0)).
Imports PASS_2025.Enums

''' <summary>
''' A Module cannot be instantiated, so its one method is called without an object. LayoutBuilder7
''' declares no fields, so it keeps nothing between calls. A finished layout exists only in the
''' caption, upperBound and items handed back to the caller and in the state left on panel. Two
''' calls with different layoutId values share nothing here except what panel carries from one call
''' to the next.
''' </summary>
Module LayoutBuilder7
    ''' <summary>
    ''' Fills caption, upperBound and items for the layout selected by layoutId, and changes page
    ''' state on panel as it goes. layoutId is ByRef but is only read. Each entry lands in the slot
    ''' given by its index, not by the order of the lines. Order still matters, because every
    ''' builder is a panel method called between panel state calls such as SavePage, BackupPage,
    ''' Indent and Unindent. A slot written twice keeps the later value.
    ''' </summary>
    Public Sub BuildControlLayout(ByRef layoutId As Integer, ByRef caption As String, ByRef upperBound As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' Subtracting ConstantHashValue(1162) turns layoutId into an offset, so the Case labels
        ' can be small literals. A layoutId equal to ConstantHashValue(1162) + 3 selects the Case
        ' 3 block. ConstantHashValue(1162) + 5, + 6 or + 7, and any layoutId below
        ' ConstantHashValue(1162), match no label and reach Case Else. The expression is evaluated
        ' once, before any Case is tested.
        Select Case layoutId - ConstantHashValue(1162)
            Case 0
                ' Offset 0 sets only caption before jumping. The ReDim of items, upperBound and
                ' every panel call for this layout happen in the block after label 4. That block
                ' never assigns caption, so without this line offset 0 would hand back whatever
                ' caption the caller passed in.
                caption = GetString(1085223)
                ' GoTo 1 reaches the statement labelled 1, which is itself GoTo 4, so control
                ' lands on the first statement after label 4. That block sits after the Exit Sub
                ' that ends the Select, so this jump is the only way into it. The other handled
                ' cases finish their bodies, reach End Select and exit before that block.
                GoTo 1
            Case 1
                ' upperBound is returned to the caller and also sizes the array on the next line.
                ' Cases 1 and 2 use ConstantHashValue(708), and cases 3, 4 and 8 use
                ' ConstantHashValue(1528). Every handled case sets the same caption,
                ' GetString(1085223), so the layouts differ only in their entries and page state.
                caption = GetString(1085223) : upperBound = ConstantHashValue(708)
                ' ReDim without Preserve allocates a fresh array, so the caller's array is
                ' replaced and every slot starts as Nothing until a builder fills it. ReDim a(n)
                ' gives indices 0 to n, so if upperBound + ConstantHashValue(1) - 1 came to 40,
                ' items would hold 41 slots, 0 to 40. Every items(ConstantHashValue(k)) index
                ' written below must fall in that range. Otherwise an IndexOutOfRangeException
                ' stops the method with items partly filled and panel already changed.
                ' SetPageVisibility runs after the ReDim, so it is the first call to change panel
                ' in this case.
                ReDim items(upperBound + ConstantHashValue(1) - 1) : panel.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(1290), ConstantHashValue(1) <> 0)
                ' Each Case block is its own scope in Visual Basic. That is why titlePart1 to
                ' titlePart3, title, leftSpan, rightSpan and styleIndex can be declared again in
                ' every case. The three parts are joined first, and the whole string goes to ComposeText
                ' once, with "" as the second argument.
                Dim titlePart1 As String = GetString(1127477), titlePart2 As String = GetString(1116630), titlePart3 As String = GetString(1116918)
                Dim title As String = panel.ComposeText(titlePart1 + titlePart2 + titlePart3, "")
                ' Slot ConstantHashValue(1) gets the composed title cell and is not written again
                ' in this case, so it reaches the caller unchanged. Cases 2, 3 and 4 pass
                ' FormatCellWithValue the same ConstantHashValue(1), ConstantHashValue(2915) and
                ' ConstantHashValue(137). Case 8 calls FormatCellRange instead, with
                ' ConstantHashValue(2959) added before the title.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2915), title, ConstantHashValue(137))
                ' The two BuildLabelPositioned entries differ only in text key and third argument
                ' (ConstantHashValue(161) against ConstantHashValue(68)). Cases 3, 4 and 8 pass
                ' ConstantHashValue(451) as the second argument, where cases 1 and 2 pass
                ' ConstantHashValue(165).
                items(ConstantHashValue(62)) = panel.BuildLabelPositioned(GetString(1116899), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(208)) = panel.BuildLabelPositioned(GetString(1116884), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slots ConstantHashValue(523) and ConstantHashValue(238) receive FormatPlain of
                ' GetString(1085264) and GetString(1085322) in every layout, the case 0 block
                ' included. Each time they come directly before the first pair of range buttons. A
                ' change to either text reaches all layouts only if it is made in all six places.
                items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1085264))
                items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1085322))
                ' This pair of range buttons opens every layout, case 0 included, but the second
                ' one varies. Cases 1 and 2 use text GetString(1117140) with ConstantHashValue(2173).
                ' Cases 3, 4 and 8 use GetString(1083406) with ConstantHashValue(176). Case 0 combines
                ' GetString(1083406) with ConstantHashValue(2173). Each copy has to be edited on its
                ' own.
                items(ConstantHashValue(9)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(1083422), GetString(1083401), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(112)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(1117140), GetString(1083462), ConstantHashValue(43), ConstantHashValue(2173))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1115140))
                ' The range buttons in slots ConstantHashValue(2) and ConstantHashValue(12) sit
                ' under the FormatPlain(GetString(1115140)) heading in slot
                ' ConstantHashValue(107), and both pass ConstantHashValue(2179) fourth. Case 2
                ' repeats both unchanged. Cases 3, 4 and 8 keep slot ConstantHashValue(2), with
                ' caption GetString(1164749) and last argument ConstantHashValue(1699), and leave
                ' out the second button here. They later reuse slot ConstantHashValue(12) for a
                ' range button with caption GetString(1161096).
                items(ConstantHashValue(2)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1115679), GetString(1116003), ConstantHashValue(2179), ConstantHashValue(229))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(ConstantHashValue(41), GetString(1115987), GetString(1081899), ConstantHashValue(2179), ConstantHashValue(231))
                items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1087922))
                ' Slot ConstantHashValue(19) holds a raw line whose key changes with the layout:
                ' GetString(1116042) here, GetString(1146741) in case 2, GetString(1164896) in
                ' cases 3 and 4, and GetString(1203235) in case 8. The case 0 block puts
                ' FormatPlain(GetString(1087804)) in the same slot instead.
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1116042))
                ' The first argument is ConstantHashValue(708), the expression that also set
                ' upperBound above. The same expression later names the FormatDefault slot and a
                ' SetRowHeight value. Each use is a separate call of ConstantHashValue, so editing
                ' one of them leaves the others as they are.
                items(ConstantHashValue(7)) = panel.BuildRangeButton(ConstantHashValue(708), GetString(1114200), GetString(1114321), ConstantHashValue(980), ConstantHashValue(230))
                items(ConstantHashValue(634)) = panel.FormatRaw(GetString(1114306))
                ' Only case 1 places BuildToolButtonBasic(ConstantHashValue(8)) in slot
                ' ConstantHashValue(61). Cases 2, 3, 4 and 8 call
                ' BuildToolButtonBasic(ConstantHashValue(12)) and store the result in slot
                ' ConstantHashValue(233), each time right after the FormatRaw entry in slot
                ' ConstantHashValue(19).
                items(ConstantHashValue(61)) = panel.BuildToolButtonBasic(ConstantHashValue(8))
                ' BuildRangeButtonText is called with five leading arguments shaped like a
                ' BuildRangeButton call, followed by a string and three numbers. Every call of it
                ' in this method passes "" for that string and ConstantHashValue(0) for the three
                ' numbers. Its second text here, GetString(1112496), is the same key that
                ' BuildButtonSimple receives in the repeated label block further down.
                items(ConstantHashValue(118)) = panel.BuildRangeButtonText(ConstantHashValue(19), GetString(1114487), GetString(1112496), ConstantHashValue(805), ConstantHashValue(227), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(104)) = panel.FormatRaw(GetString(1114448))
                ' Cases 1 and 2 write slot ConstantHashValue(20) with this exact
                ' BuildTypedButtonHeight call. Its last argument, ConstantHashValue(1290), is also
                ' case 1's second SetPageVisibility argument. It is also the row height set before
                ' the second button group in cases 1 to 4 and the case 0 block. Cases 3 and 4 fill
                ' this slot with a nine-argument BuildTypedButtonSimple, and case 8 uses
                ' BuildTypedButtonHeight with other keys.
                items(ConstantHashValue(20)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1114529), ConstantHashValue(0), ConstantHashValue(2916), ConstantHashValue(226), GetString(1114618), ConstantHashValue(1290))
                ' The range buttons in slots ConstantHashValue(22), ConstantHashValue(15) and
                ' ConstantHashValue(6) share first argument ConstantHashValue(109), second text
                ' GetString(1113935) and fourth argument ConstantHashValue(2902). They differ only
                ' in caption key and last argument: ConstantHashValue(222), ConstantHashValue(228)
                ' and ConstantHashValue(183). Case 2 repeats all three. Cases 3, 4 and 8 rebuild
                ' slot ConstantHashValue(22) with BuildRangeButtonText, keeping caption
                ' GetString(1114607) but changing the second text and last argument.
                items(ConstantHashValue(22)) = panel.BuildRangeButton(ConstantHashValue(109), GetString(1114607), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(222))
                items(ConstantHashValue(15)) = panel.BuildRangeButton(ConstantHashValue(109), GetString(1114673), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(228))
                items(ConstantHashValue(6)) = panel.BuildRangeButton(ConstantHashValue(109), GetString(1114745), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(183))
                ' The block from this MoveTo call through the following Unindent is repeated without
                ' change in every case and in the case 0 block. Any change to it must be made in
                ' all six copies.
                panel.MoveTo(ConstantHashValue(85), ConstantHashValue(1309))
                items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1112372))
                items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1112332), ConstantHashValue(1), ConstantHashValue(2038))
                ' ComposeText runs before BuildLabelTextSimple, because Visual Basic evaluates
                ' arguments before making the call. Any change ComposeText makes to panel
                ' therefore happens ahead of the label build. The same nested call appears in all
                ' six copies of this block.
                items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1112434), ConstantHashValue(1), ConstantHashValue(2210), panel.ComposeText(GetString(1112401), ""))
                ' Only the BuildButtonSimple entry sits between Indent and Unindent. The two label
                ' entries above are written before Indent.
                panel.Indent()
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), "", GetString(1112496), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
                panel.Unindent()
                ' LayoutDefault receives items as filled so far and panel as Unindent left it.
                ' Slots written after this line, such as BuildLabelA and FormatDefault, are not
                ' yet in items when it runs. Its first argument is ConstantHashValue(0) in every
                ' layout that calls it.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), items, panel)
                items(ConstantHashValue(191)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' In cases 1 and 2 and the case 0 block, FormatDefault goes to slot
                ' ConstantHashValue(708), the index named by the same expression as upperBound.
                ' Cases 3, 4 and 8 put FormatDefault in slot ConstantHashValue(637). In those
                ' cases slot ConstantHashValue(708) holds a table label, and slot
                ' ConstantHashValue(1528), their upperBound expression, holds
                ' FormatRaw(GetString(1170471)).
                items(ConstantHashValue(708)) = panel.FormatDefault()
                items(ConstantHashValue(678)) = panel.BuildLabelB()
                ' styleIndex is never reassigned, so every title and footer in this case gets
                ' ConstantHashValue(206) as its fifth argument. leftSpan goes last to the titles
                ' written before BackupPage and rightSpan to those written after RestorePage. In
                ' case 1 that splits the eight titles four and four.
                Dim leftSpan As Integer = ConstantHashValue(146), rightSpan As Integer = ConstantHashValue(203), styleIndex As Integer = ConstantHashValue(206)
                items(ConstantHashValue(309)) = panel.TextHeadingC()
                ' The title block runs in a fixed order: SavePage, left titles, BackupPage,
                ' RestorePage, SetRowHeight, right titles, RestoreBackup, then
                ' SetRowHeight(ConstantHashValue(0)) twice. The right titles must stay between
                ' RestorePage and RestoreBackup. A title moved after RestoreBackup would be built
                ' in whatever state RestoreBackup leaves, not the one the other right titles
                ' share. Every layout repeats this order with its own slots, keys and spans.
                panel.SavePage()
                items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1121521), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1119130), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                ' Throughout this method BackupPage is always followed directly by RestorePage.
                ' The Boolean ConstantHashValue(1) <> 0 goes to BackupPage and RestoreBackup,
                ' never to RestorePage. Each BackupPage is matched by one RestoreBackup before the
                ' next SavePage, so every group opened here is closed before the following block
                ' starts.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                ' Here ConstantHashValue(708) serves as a row height, another use of the
                ' expression that gives upperBound in cases 1 and 2. Cases 1 to 4 and the case 0
                ' block set this value before their right titles. Cases 3 and 4 set it again
                ' before their right footers. Case 8 uses ConstantHashValue(265) in both places.
                panel.SetRowHeight(ConstantHashValue(708))
                items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1119123), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1141760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(25)) = panel.MakeTitle(GetString(1141843), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                ' Every title block in all six layouts ends with two
                ' SetRowHeight(ConstantHashValue(0)) calls in a row after RestoreBackup. Each
                ' footer block ends with a single such call.
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1112745))
                ' BuildSpacedButtonSimple with these same seven arguments fills slot
                ' ConstantHashValue(236) in every layout. It always comes right after
                ' FormatPlain(GetString(1112745)) in slot ConstantHashValue(1009) and right before
                ' LayoutPanel, so both entries are already in items when LayoutPanel receives it.
                items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantHashValue(12), GetString(1112740), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel receives items with every slot written so far. Its first argument is
                ' ConstantHashValue(2917) here, ConstantHashValue(2927) in case 2,
                ' ConstantHashValue(2947) in case 3, ConstantHashValue(2957) in case 4,
                ' ConstantHashValue(2969) in case 8 and ConstantHashValue(2907) in the case 0
                ' block. Its last is ConstantHashValue(218) in cases 1 and 2 and the case 0 block,
                ' and ConstantHashValue(191) in cases 3, 4 and 8. Footers and buttons written
                ' after this call are not yet in items when it runs.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2917), items, panel, ConstantHashValue(218))
                ' Each layout makes exactly two MoveTo calls. MoveTo(ConstantHashValue(85),
                ' ConstantHashValue(1309)) opens the shared label block, and this one,
                ' MoveTo(ConstantHashValue(149), ConstantHashValue(309)), follows LayoutPanel and
                ' precedes the footer heading.
                panel.MoveTo(ConstantHashValue(149), ConstantHashValue(309))
                items(ConstantHashValue(166)) = panel.TextHeadingE()
                ' The footer block opens with TextHeadingE in slot ConstantHashValue(166) and
                ' SavePage, as the title block opened with TextHeadingC in slot
                ' ConstantHashValue(309) and SavePage. In cases 1 and 2 and the case 0 block the
                ' footers form one group with no BackupPage. Cases 3, 4 and 8 split them into left
                ' and right groups like the titles.
                panel.SavePage()
                ' leftSpan is assigned ConstantHashValue(146), the expression it was declared
                ' with, before any footer is built. Every footer in case 1 takes leftSpan, so the
                ' left titles and all the footers get the same last argument.
                leftSpan = ConstantHashValue(146)
                rightSpan = ConstantHashValue(146)
                ' Footers take the same arguments as titles, except ConstantHashValue(219) in
                ' place of ConstantHashValue(211). Their text keys repeat the title keys
                ' (GetString(1083422), GetString(1083406), GetString(1121521), GetString(1119130)). The buttons below
                ' repeat them too. Changing a title key means changing the matching footer and
                ' button as well.
                items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(221)) = panel.MakeFooter(GetString(1121521), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(65)) = panel.MakeFooter(GetString(1119130), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1142119), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                panel.SetRowHeight(ConstantHashValue(0))
                ' After the footers come SetRowHeight(ConstantHashValue(0)), then
                ' FormatPlain(GetString(1112727)) in slot ConstantHashValue(1000), then SavePage.
                ' This is the same sequence, text and slot in all six layouts, and it leads into
                ' the button block.
                items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1112727))
                panel.SavePage()
                ' The first button group's margin is ConstantHashValue(146), the expression
                ' leftSpan holds, so these buttons and the left titles and footers get the same
                ' value. The second group's margin, ConstantHashValue(147) in case 1, is set only
                ' after RestorePage and the row height.
                panel.SetLeftMargin(ConstantHashValue(146))
                ' Every BuildButtonBasic call in this method passes ConstantHashValue(7) first and
                ' ConstantHashValue(223) last, so buttons differ only in caption key, second key
                ' and fourth argument. The pairing here, GetString(1125700) with
                ' ConstantHashValue(2908), comes back with the same caption in case 2 and the case
                ' 0 block. Case 8 pairs that caption with GetString(1228534) and
                ' ConstantHashValue(2970).
                items(ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1103937), GetString(1125700), ConstantHashValue(2908), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083422), GetString(1125806), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083406), GetString(1125862), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112588), GetString(1142442), ConstantHashValue(1009), ConstantHashValue(223))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112585), GetString(1122585), ConstantHashValue(2918), ConstantHashValue(223))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                ' Before the second button group the row height is ConstantHashValue(1290) in
                ' every layout except case 8, which uses ConstantHashValue(136). The margin is set
                ' right after, to ConstantHashValue(147) here, so the five buttons that follow are
                ' built with both values already in place.
                panel.SetRowHeight(ConstantHashValue(1290))
                panel.SetLeftMargin(ConstantHashValue(147))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1121521), GetString(1142411), ConstantHashValue(873), ConstantHashValue(223))
                items(ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1119130), GetString(1141125), ConstantHashValue(814), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112591), GetString(1129347), ConstantHashValue(2919), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1119123), GetString(1141381), ConstantHashValue(2920), ConstantHashValue(223))
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1141760), GetString(1141621), ConstantHashValue(2921), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                ' Case 1 ends here. Control falls to End Select and the Exit Sub after it, so the
                ' block after label 4 never runs for this case. panel is passed ByRef, so the
                ' caller's variable holds the state these last calls leave even if PanelState is a
                ' structure.
                panel.SetRowHeight(ConstantHashValue(0))
            ' Case 2 follows case 1 line for line except in these places: the title text, the
            ' second SetPageVisibility argument, the input rows between FormatPlain(GetString(1087922))
            ' and FormatRaw(GetString(1114448)), the right span, and the extra titles, footers and
            ' buttons.
            Case 2
                caption = GetString(1085223) : upperBound = ConstantHashValue(708)
                ReDim items(upperBound + ConstantHashValue(1) - 1) : panel.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' titlePart1 and titlePart3 use the same keys as cases 3 and 4, GetString(1141587)
                ' and GetString(1139762). Only the middle part differs: GetString(1141662) here
                ' against GetString(1176994) there. Case 8 replaces all three parts.
                Dim titlePart1 As String = GetString(1141587), titlePart2 As String = GetString(1141662), titlePart3 As String = GetString(1139762)
                Dim title As String = panel.ComposeText(titlePart1 + titlePart2 + titlePart3, "")
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2915), title, ConstantHashValue(137))
                items(ConstantHashValue(62)) = panel.BuildLabelPositioned(GetString(1116899), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(208)) = panel.BuildLabelPositioned(GetString(1116884), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1085264))
                items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1085322))
                items(ConstantHashValue(9)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(1083422), GetString(1083401), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(112)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(1117140), GetString(1083462), ConstantHashValue(43), ConstantHashValue(2173))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1115140))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1115679), GetString(1116003), ConstantHashValue(2179), ConstantHashValue(229))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(ConstantHashValue(41), GetString(1115987), GetString(1081899), ConstantHashValue(2179), ConstantHashValue(231))
                items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1087922))
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1146741))
                items(ConstantHashValue(233)) = panel.BuildToolButtonBasic(ConstantHashValue(12))
                ' The four GetString strings are joined in this order and passed whole as the hint of
                ' the typed button below.
                Dim hintText As String = GetString(1146764) + GetString(1144875) + GetString(1143406) + GetString(1143531)
                ' The joined hint goes in whole, with ConstantHashValue(2922) and
                ' ConstantHashValue(2923) as fourth and fifth arguments and ConstantHashValue(116)
                ' last. Cases 3, 4 and 8 also put a typed button with a four-part hint in slot
                ' ConstantHashValue(45), using caption key GetString(1179557) and
                ' ConstantHashValue(2935) and ConstantHashValue(1877) in these positions.
                items(ConstantHashValue(45)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1143709), ConstantHashValue(0), ConstantHashValue(2922), ConstantHashValue(2923), hintText, ConstantHashValue(116))
                ' Each range button in this run is followed by a BuildFullButtonSize entry whose
                ' third argument repeats the range button's caption key (GetString(1133728) here). The
                ' same pairing holds for GetString(1134551), GetString(1132230) and GetString(1132508). When
                ' either key of a pair changes, the other must change with it.
                items(ConstantHashValue(340)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1133728), GetString(1134102), ConstantHashValue(803), ConstantHashValue(1878))
                ' Each BuildFullButtonSize in this run is written between Indent and Unindent, while the
                ' range button it follows is written outside them. Keep that placement when adding
                ' another pair.
                panel.Indent()
                items(ConstantHashValue(220)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1134169), GetString(1133728), ConstantHashValue(116))
                panel.Unindent()
                ' The four pairs take the same slots in cases 2, 3, 4 and 8:
                ' ConstantHashValue(340) with ConstantHashValue(220), ConstantHashValue(209) with
                ' ConstantHashValue(212), ConstantHashValue(47) with ConstantHashValue(524), and
                ' ConstantHashValue(46) with ConstantHashValue(44). The range buttons' first
                ' arguments repeat in that order too: ConstantHashValue(92),
                ' ConstantHashValue(356), ConstantHashValue(252), ConstantHashValue(252).
                items(ConstantHashValue(209)) = panel.BuildRangeButton(ConstantHashValue(356), GetString(1134551), GetString(1083462), ConstantHashValue(1126), ConstantHashValue(2924))
                panel.Indent()
                items(ConstantHashValue(212)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132209), GetString(1134551), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(47)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1132230), GetString(1132300), ConstantHashValue(253), ConstantHashValue(2925))
                panel.Indent()
                items(ConstantHashValue(524)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132541), GetString(1132230), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(46)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1132508), GetString(1130549), ConstantHashValue(253), ConstantHashValue(2926))
                panel.Indent()
                items(ConstantHashValue(44)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1130504), GetString(1132508), ConstantHashValue(116))
                panel.Unindent()
                ' In cases 2, 3, 4 and 8, slot ConstantHashValue(810) closes the pair run with an
                ' unpaired range button that takes ConstantHashValue(92) first and
                ' ConstantHashValue(194) fourth. Its second text, GetString(1113935), also goes to
                ' the three range buttons that follow in case 2.
                items(ConstantHashValue(810)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1130615), GetString(1113935), ConstantHashValue(194), ConstantHashValue(2095))
                items(ConstantHashValue(104)) = panel.FormatRaw(GetString(1114448))
                items(ConstantHashValue(20)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1114529), ConstantHashValue(0), ConstantHashValue(2916), ConstantHashValue(226), GetString(1114618), ConstantHashValue(1290))
                items(ConstantHashValue(22)) = panel.BuildRangeButton(ConstantHashValue(109), GetString(1114607), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(222))
                items(ConstantHashValue(15)) = panel.BuildRangeButton(ConstantHashValue(109), GetString(1114673), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(228))
                items(ConstantHashValue(6)) = panel.BuildRangeButton(ConstantHashValue(109), GetString(1114745), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(183))
                panel.MoveTo(ConstantHashValue(85), ConstantHashValue(1309))
                items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1112372))
                items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1112332), ConstantHashValue(1), ConstantHashValue(2038))
                items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1112434), ConstantHashValue(1), ConstantHashValue(2210), panel.ComposeText(GetString(1112401), ""))
                panel.Indent()
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), "", GetString(1112496), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), items, panel)
                items(ConstantHashValue(191)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(708)) = panel.FormatDefault()
                items(ConstantHashValue(678)) = panel.BuildLabelB()
                ' Case 2 sets rightSpan to ConstantHashValue(95) and later passes
                ' ConstantHashValue(95) to SetLeftMargin for its second button group. The right
                ' titles and that group therefore get the same value from separate calls.
                Dim leftSpan As Integer = ConstantHashValue(146), rightSpan As Integer = ConstantHashValue(95), styleIndex As Integer = ConstantHashValue(206)
                items(ConstantHashValue(309)) = panel.TextHeadingC()
                panel.SavePage()
                items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1135145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1135136), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                ' Case 2 has five left and five right titles, against four and four in case 1.
                ' Slot ConstantHashValue(147) is a new left title, and the right group gains slots
                ' ConstantHashValue(110) and ConstantHashValue(213). Slot ConstantHashValue(25), a
                ' right title in case 1, gets no entry in case 2.
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1135129), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(708))
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(213)) = panel.MakeTitle(GetString(1156919), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1119123), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1141760), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1112745))
                items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantHashValue(12), GetString(1112740), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2927), items, panel, ConstantHashValue(218))
                panel.MoveTo(ConstantHashValue(149), ConstantHashValue(309))
                items(ConstantHashValue(166)) = panel.TextHeadingE()
                panel.SavePage()
                leftSpan = ConstantHashValue(146)
                rightSpan = ConstantHashValue(146)
                ' Case 2 keeps case 1's footer slots but swaps keys GetString(1121521) and
                ' GetString(1119130) for GetString(1135145) and GetString(1135136). It adds slots
                ' ConstantHashValue(120), ConstantHashValue(23) and ConstantHashValue(21) for its
                ' extra title keys, and all eight footers use leftSpan in one group.
                items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(221)) = panel.MakeFooter(GetString(1135145), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(65)) = panel.MakeFooter(GetString(1135136), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(120)) = panel.MakeFooter(GetString(1135129), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(23)) = panel.MakeFooter(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1156919), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1142119), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1112727))
                panel.SavePage()
                panel.SetLeftMargin(ConstantHashValue(146))
                items(ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1103937), GetString(1125700), ConstantHashValue(2908), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083422), GetString(1125806), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083406), GetString(1125862), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112588), GetString(1142442), ConstantHashValue(1009), ConstantHashValue(223))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112585), GetString(1122585), ConstantHashValue(2918), ConstantHashValue(223))
                ' Case 2's first button group grows to seven buttons. Slots ConstantHashValue(11)
                ' and ConstantHashValue(51) carry the new title keys GetString(1135145) and
                ' GetString(1135136). Case 1 fills those same two slots in its second group with
                ' other keys.
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135145), GetString(1163168), ConstantHashValue(2928), ConstantHashValue(223))
                items(ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135136), GetString(1161806), ConstantHashValue(2929), ConstantHashValue(223))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(1290))
                panel.SetLeftMargin(ConstantHashValue(95))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135129), GetString(1161884), ConstantHashValue(2930), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135230), GetString(1161983), ConstantHashValue(2931), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1156919), GetString(1161975), ConstantHashValue(2932), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112591), GetString(1129347), ConstantHashValue(2919), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1119123), GetString(1141381), ConstantHashValue(2920), ConstantHashValue(223))
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1141760), GetString(1141621), ConstantHashValue(2921), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                ' Case 2 closes like case 1 and leaves through the Exit Sub after End Select, with
                ' panel in the state these final calls produce.
                panel.SetRowHeight(ConstantHashValue(0))
            Case 3
                caption = GetString(1085223)
                upperBound = ConstantHashValue(1528)
                ReDim items(upperBound + ConstantHashValue(1) - 1)
                ' Cases 3, 4 and 8 call BeginPage with four arguments, where cases 0, 1 and 2 call
                ' SetPageVisibility with three. ConstantHashValue(353) here is the same entry case
                ' 0 passes first to SetPageVisibility.
                panel.BeginPage(ConstantHashValue(353), ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
                Dim titlePart1 As String = GetString(1141587), titlePart2 As String = GetString(1176994), titlePart3 As String = GetString(1139762)
                Dim title As String = panel.ComposeText(titlePart1 + titlePart2 + titlePart3, "")
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2915), title, ConstantHashValue(137))
                items(ConstantHashValue(62)) = panel.BuildLabelPositioned(GetString(1178180), ConstantHashValue(451), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(208)) = panel.BuildLabelPositioned(GetString(1178267), ConstantHashValue(451), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1178357))
                ' Only case 3 fills slot ConstantHashValue(113) with this typed button. Case 4
                ' keeps only the slot ConstantHashValue(25) button after
                ' FormatPlain(GetString(1178357)). Case 8 keeps slot ConstantHashValue(25) with
                ' ConstantHashValue(585), ConstantHashValue(2961) and last ConstantHashValue(338),
                ' and writes FormatRaw(GetString(1224750)) to slot ConstantHashValue(113).
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1178304), ConstantHashValue(0), ConstantHashValue(2933), ConstantHashValue(1876), GetString(1178416), ConstantHashValue(1290), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(25)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1178395), ConstantHashValue(0), ConstantHashValue(2934), ConstantHashValue(1868), "", ConstantHashValue(116), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1085264))
                items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1085322))
                items(ConstantHashValue(9)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(1083422), GetString(1083401), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(112)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(1083406), GetString(1083462), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1115140))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1164749), GetString(1116003), ConstantHashValue(2179), ConstantHashValue(1699))
                items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1087922))
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1164896))
                items(ConstantHashValue(233)) = panel.BuildToolButtonBasic(ConstantHashValue(12))
                ' The four hint parts are joined with + inside the call, in the order 1 to 4.
                ' Cases 3 and 4 share all four keys. Case 8 changes all four keys but keeps the
                ' caption key GetString(1179557) and the slot.
                Dim hintPart1 As String = GetString(1165005), hintPart2 As String = GetString(1165074)
                Dim hintPart3 As String = GetString(1179416), hintPart4 As String = GetString(1179489)
                items(ConstantHashValue(45)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1179557), ConstantHashValue(0), ConstantHashValue(2935), ConstantHashValue(1877), hintPart1 + hintPart2 + hintPart3 + hintPart4, ConstantHashValue(116))
                items(ConstantHashValue(340)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1179642), GetString(1177665), ConstantHashValue(803), ConstantHashValue(1916))
                panel.Indent()
                ' In cases 3, 4 and 8 the first pair's full-size button uses key
                ' GetString(1177843), where case 2 uses GetString(1134169). The other three pairs
                ' keep GetString(1132209), GetString(1132541) and GetString(1130504) in all four
                ' cases, so each of those keys is written in four places.
                items(ConstantHashValue(220)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1177843), GetString(1179642), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(209)) = panel.BuildRangeButton(ConstantHashValue(356), GetString(1177875), GetString(1083462), ConstantHashValue(1126), ConstantHashValue(1924))
                panel.Indent()
                items(ConstantHashValue(212)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132209), GetString(1177875), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(47)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1164469), GetString(1132300), ConstantHashValue(253), ConstantHashValue(2936))
                panel.Indent()
                items(ConstantHashValue(524)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132541), GetString(1164469), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(46)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1160763), GetString(1130549), ConstantHashValue(253), ConstantHashValue(2937))
                panel.Indent()
                items(ConstantHashValue(44)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1130504), GetString(1160763), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(810)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1160806), GetString(1113935), ConstantHashValue(194), ConstantHashValue(2938))
                items(ConstantHashValue(104)) = panel.FormatRaw(GetString(1160886))
                ' In cases 3 and 4, slot ConstantHashValue(20) is a nine-argument
                ' BuildTypedButtonSimple with ConstantHashValue(316) seventh and two trailing
                ' ConstantHashValue(0) values. Case 8 writes the same slot with a seven-argument
                ' BuildTypedButtonHeight that also ends in ConstantHashValue(316).
                items(ConstantHashValue(20)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1160898), ConstantHashValue(0), ConstantHashValue(2939), ConstantHashValue(2940), GetString(1161000), ConstantHashValue(316), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(22)) = panel.BuildRangeButtonText(ConstantHashValue(109), GetString(1114607), GetString(1161030), ConstantHashValue(2902), ConstantHashValue(2941), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1161096), GetString(1159531), ConstantHashValue(2179), ConstantHashValue(2942))
                ' Slot ConstantHashValue(173) heads a list that only case 3 builds in full: one
                ' typed button in slot ConstantHashValue(111) and six range-text buttons. The six
                ' come in pairs that share caption and last argument and differ only in first
                ' argument, ConstantHashValue(111) against ConstantHashValue(92). The pairs are
                ' GetString(1190531) with ConstantHashValue(2945), GetString(1189112) with
                ' ConstantHashValue(2946), and GetString(1165211) with ConstantHashValue(257).
                items(ConstantHashValue(173)) = panel.FormatPlain(GetString(1170562))
                Dim listHint As String = GetString(1170834)
                items(ConstantHashValue(111)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1170969), ConstantHashValue(0), ConstantHashValue(2943), ConstantHashValue(2944), listHint, ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(15)) = panel.BuildRangeButtonText(ConstantHashValue(111), GetString(1190531), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(2945), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(6)) = panel.BuildRangeButtonText(ConstantHashValue(111), GetString(1189112), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(2946), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(7)) = panel.BuildRangeButtonText(ConstantHashValue(92), GetString(1190531), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(2945), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(8)) = panel.BuildRangeButtonText(ConstantHashValue(92), GetString(1189112), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(2946), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(118)) = panel.BuildRangeButtonText(ConstantHashValue(111), GetString(1165211), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(257), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(108)) = panel.BuildRangeButtonText(ConstantHashValue(92), GetString(1165211), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(257), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot ConstantHashValue(1528) is named by the same expression as upperBound in
                ' this case. It receives FormatRaw(GetString(1170471)) here and in cases 4 and 8,
                ' each time just before the label positions are computed.
                items(ConstantHashValue(1528)) = panel.FormatRaw(GetString(1170471))
                ' Each position adds one offset to the previous one. labelPos2 =
                ' ConstantHashValue(147) + ConstantHashValue(173), labelPos4 = labelPos2 + 2 ×
                ' ConstantHashValue(206), and labelPos6 = labelPos4 + ConstantHashValue(146) +
                ' ConstantHashValue(32). Changing one offset moves every later position. For
                ' example, changing ConstantHashValue(206) shifts labelPos3 by the change and
                ' labelPos4 to labelPos6 by twice the change. The chain increases only if every
                ' offset is positive.
                Dim labelPos1 As Integer = ConstantHashValue(147)
                Dim labelPos2 As Integer = labelPos1 + ConstantHashValue(173)
                Dim labelPos3 As Integer = labelPos2 + ConstantHashValue(206)
                Dim labelPos4 As Integer = labelPos3 + ConstantHashValue(206)
                Dim labelPos5 As Integer = labelPos4 + ConstantHashValue(146)
                Dim labelPos6 As Integer = labelPos5 + ConstantHashValue(32)
                ' fieldWidth goes only to the two FormatWithWidth rows, both placed at labelPos3.
                ' No label takes it, so changing it affects those two entries alone.
                Dim fieldWidth As Integer = ConstantHashValue(218)
                ' The table is written as rows. Each row starts with an BuildLabelForIndex entry and a label,
                ' followed by a group of labels between Indent and Unindent. Rows built with
                ' FormatWithWidth take an empty string and fieldWidth in place of label text.
                items(ConstantHashValue(135)) = panel.BuildLabelForIndex(ConstantHashValue(628))
                items(ConstantHashValue(1880)) = panel.BuildLabelWithHeight(GetString(1159629), labelPos3)
                ' In cases 3 and 4 this is the only BuildLabelForIndex argument written as a literal (-1). Case
                ' 8 passes ConstantHashValue(629) in the same row.
                items(ConstantHashValue(339)) = panel.BuildLabelForIndex(-1)
                items(ConstantHashValue(2397)) = panel.BuildLabelWithHeight(GetString(1159909), labelPos3)
                panel.Indent()
                ' Inside each Indent/Unindent group the labels step along the chain, labelPos4
                ' then labelPos5 here, while the row's own label sits at an earlier position. The
                ' one group that keeps a single position for all its labels is the one at
                ' labelPos6. Cases 4 and 8 follow the same layout.
                items(ConstantHashValue(614)) = panel.BuildLabelWithHeight(GetString(1150012), labelPos4)
                items(ConstantHashValue(615)) = panel.BuildLabelWithHeight(GetString(1162066), labelPos5)
                panel.Unindent()
                ' BuildLabelForIndex arguments repeat in case 3. ConstantHashValue(630) opens both
                ' FormatWithWidth rows, ConstantHashValue(632) the row after each of them, and
                ' ConstantHashValue(635) the two middle rows. Text keys repeat too:
                ' GetString(1159909), GetString(1150012) and GetString(1162066) each label two
                ' different rows, so changing one of those keys changes two places in the table.
                items(ConstantHashValue(728)) = panel.BuildLabelForIndex(ConstantHashValue(630))
                items(ConstantHashValue(729)) = panel.FormatWithWidth("", fieldWidth, labelPos3)
                items(ConstantHashValue(730)) = panel.BuildLabelForIndex(ConstantHashValue(632))
                items(ConstantHashValue(731)) = panel.BuildLabelWithHeight(GetString(1159909), labelPos2)
                panel.Indent()
                items(ConstantHashValue(732)) = panel.BuildLabelWithHeight(GetString(1148065), labelPos3)
                items(ConstantHashValue(584)) = panel.BuildLabelWithHeight(GetString(1148847), labelPos4)
                items(ConstantHashValue(1790)) = panel.BuildLabelWithHeight(GetString(1179021), labelPos5)
                panel.Unindent()
                items(ConstantHashValue(2399)) = panel.BuildLabelForIndex(ConstantHashValue(635))
                items(ConstantHashValue(1327)) = panel.BuildLabelWithHeight(GetString(1179072), labelPos1)
                panel.Indent()
                items(ConstantHashValue(845)) = panel.BuildLabelWithHeight(GetString(1179233), labelPos6)
                items(ConstantHashValue(158)) = panel.BuildLabelWithHeight(GetString(1179296), labelPos6)
                items(ConstantHashValue(633)) = panel.BuildLabelWithHeight(GetString(1179363), labelPos6)
                panel.Unindent()
                items(ConstantHashValue(84)) = panel.BuildLabelForIndex(ConstantHashValue(635))
                items(ConstantHashValue(83)) = panel.BuildLabelWithHeight(GetString(1150012), labelPos2)
                panel.Indent()
                items(ConstantHashValue(843)) = panel.BuildLabelWithHeight(GetString(1176576), labelPos3)
                items(ConstantHashValue(984)) = panel.BuildLabelWithHeight(GetString(1176763), labelPos4)
                items(ConstantHashValue(659)) = panel.BuildLabelWithHeight(GetString(1176706), labelPos5)
                panel.Unindent()
                items(ConstantHashValue(1495)) = panel.BuildLabelForIndex(ConstantHashValue(630))
                items(ConstantHashValue(2402)) = panel.FormatWithWidth("", fieldWidth, labelPos3)
                items(ConstantHashValue(687)) = panel.BuildLabelForIndex(ConstantHashValue(632))
                items(ConstantHashValue(963)) = panel.BuildLabelWithHeight(GetString(1162066), labelPos2)
                panel.Indent()
                items(ConstantHashValue(708)) = panel.BuildLabelWithHeight(GetString(1162145), labelPos3)
                items(ConstantHashValue(77)) = panel.BuildLabelWithHeight(GetString(1160237), labelPos4)
                items(ConstantHashValue(740)) = panel.BuildLabelWithHeight(GetString(1160270), labelPos5)
                panel.Unindent()
                panel.MoveTo(ConstantHashValue(85), ConstantHashValue(1309))
                items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1112372))
                items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1112332), ConstantHashValue(1), ConstantHashValue(2038))
                items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1112434), ConstantHashValue(1), ConstantHashValue(2210), panel.ComposeText(GetString(1112401), ""))
                panel.Indent()
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), "", GetString(1112496), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), items, panel)
                items(ConstantHashValue(191)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(637)) = panel.FormatDefault()
                items(ConstantHashValue(678)) = panel.BuildLabelB()
                ' rightSpan starts at ConstantHashValue(420) and is assigned the same expression
                ' again before the footers. Case 3's right titles and right footers therefore
                ' share one value, while leftSpan stays ConstantHashValue(146) throughout.
                Dim leftSpan As Integer = ConstantHashValue(146), rightSpan As Integer = ConstantHashValue(420), styleIndex As Integer = ConstantHashValue(206)
                items(ConstantHashValue(309)) = panel.TextHeadingC()
                panel.SavePage()
                items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1160406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                ' Case 3 moves key GetString(1135230), in slot ConstantHashValue(110), into the
                ' left group, while case 2 writes it among the right titles. Its title therefore
                ' takes leftSpan here instead of rightSpan. Case 3 ends with five left titles and
                ' four right ones.
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1135129), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(708))
                items(ConstantHashValue(213)) = panel.MakeTitle(GetString(1156919), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1178973), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1166285), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1112745))
                items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantHashValue(12), GetString(1112740), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2947), items, panel, ConstantHashValue(191))
                panel.MoveTo(ConstantHashValue(149), ConstantHashValue(309))
                items(ConstantHashValue(166)) = panel.TextHeadingE()
                ' Case 3 calls SavePage after TextHeadingE and again after the span assignments,
                ' before any footer is written. Cases 4 and 8 do the same, while cases 1 and 2 and
                ' the case 0 block call it once at this point.
                panel.SavePage()
                leftSpan = ConstantHashValue(146)
                rightSpan = ConstantHashValue(420)
                panel.SavePage()
                items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(221)) = panel.MakeFooter(GetString(1160406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(120)) = panel.MakeFooter(GetString(1135129), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(23)) = panel.MakeFooter(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                ' Case 3 splits its footers five and four, like its titles. The right group is
                ' built after RestorePage with row height ConstantHashValue(708), the same
                ' sequence used for the right titles.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(708))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1156919), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(65)) = panel.MakeFooter(GetString(1178973), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(644)) = panel.MakeFooter(GetString(1166285), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1112727))
                panel.SavePage()
                panel.SetLeftMargin(ConstantHashValue(146))
                ' Case 3's first button group opens with slots ConstantHashValue(262) and
                ' ConstantHashValue(526), whose caption keys GetString(1149502) and
                ' GetString(1149536) appear in no title or footer. Case 4 keeps only the slot
                ' ConstantHashValue(526) button, with different keys.
                items(ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1149502), GetString(1149444), ConstantHashValue(2948), ConstantHashValue(223))
                items(ConstantHashValue(526)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1149536), GetString(1149629), ConstantHashValue(2949), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083422), GetString(1125806), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083406), GetString(1125862), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112588), GetString(1142442), ConstantHashValue(1009), ConstantHashValue(223))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178853), GetString(1178823), ConstantHashValue(2950), ConstantHashValue(223))
                items(ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178987), GetString(1178968), ConstantHashValue(2951), ConstantHashValue(223))
                items(ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178973), GetString(1178966), ConstantHashValue(2952), ConstantHashValue(223))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(1290))
                panel.SetLeftMargin(ConstantHashValue(95))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135129), GetString(1161884), ConstantHashValue(2930), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135230), GetString(1161983), ConstantHashValue(2931), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1156919), GetString(1161975), ConstantHashValue(2932), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112591), GetString(1129347), ConstantHashValue(2919), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1147132), GetString(1151296), ConstantHashValue(2953), ConstantHashValue(223))
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1174537), GetString(1174735), ConstantHashValue(2954), ConstantHashValue(223))
                items(ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1175018), GetString(1175306), ConstantHashValue(2955), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
            Case 4
                caption = GetString(1085223)
                upperBound = ConstantHashValue(1528)
                ReDim items(upperBound + ConstantHashValue(1) - 1)
                ' Case 4's BeginPage differs from case 3's only in its first argument:
                ' ConstantHashValue(316) instead of ConstantHashValue(353). The three title parts
                ' that follow use the same keys as case 3.
                panel.BeginPage(ConstantHashValue(316), ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
                Dim titlePart1 As String = GetString(1141587), titlePart2 As String = GetString(1176994), titlePart3 As String = GetString(1139762)
                Dim title As String = panel.ComposeText(titlePart1 + titlePart2 + titlePart3, "")
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2915), title, ConstantHashValue(137))
                items(ConstantHashValue(62)) = panel.BuildLabelPositioned(GetString(1178180), ConstantHashValue(451), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(208)) = panel.BuildLabelPositioned(GetString(1178267), ConstantHashValue(451), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1178357))
                ' After FormatPlain(GetString(1178357)), case 4 writes only the slot
                ' ConstantHashValue(25) typed button. This method writes nothing to slot
                ' ConstantHashValue(113) in case 4, where case 3 has a second typed button.
                items(ConstantHashValue(25)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1178395), ConstantHashValue(0), ConstantHashValue(2934), ConstantHashValue(1868), "", ConstantHashValue(116), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1085264))
                items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1085322))
                items(ConstantHashValue(9)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(1083422), GetString(1083401), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(112)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(1083406), GetString(1083462), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1115140))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1164749), GetString(1116003), ConstantHashValue(2179), ConstantHashValue(1699))
                items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1087922))
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1164896))
                items(ConstantHashValue(233)) = panel.BuildToolButtonBasic(ConstantHashValue(12))
                Dim hintPart1 As String = GetString(1165005), hintPart2 As String = GetString(1165074)
                Dim hintPart3 As String = GetString(1179416), hintPart4 As String = GetString(1179489)
                items(ConstantHashValue(45)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1179557), ConstantHashValue(0), ConstantHashValue(2935), ConstantHashValue(1877), hintPart1 + hintPart2 + hintPart3 + hintPart4, ConstantHashValue(116))
                items(ConstantHashValue(340)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1179642), GetString(1177665), ConstantHashValue(803), ConstantHashValue(1916))
                panel.Indent()
                items(ConstantHashValue(220)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1177843), GetString(1179642), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(209)) = panel.BuildRangeButton(ConstantHashValue(356), GetString(1177875), GetString(1083462), ConstantHashValue(1126), ConstantHashValue(1924))
                panel.Indent()
                items(ConstantHashValue(212)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132209), GetString(1177875), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(47)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1164469), GetString(1132300), ConstantHashValue(253), ConstantHashValue(2936))
                panel.Indent()
                items(ConstantHashValue(524)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132541), GetString(1164469), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(46)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1160763), GetString(1130549), ConstantHashValue(253), ConstantHashValue(2937))
                panel.Indent()
                items(ConstantHashValue(44)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1130504), GetString(1160763), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(810)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1160806), GetString(1113935), ConstantHashValue(194), ConstantHashValue(2938))
                items(ConstantHashValue(104)) = panel.FormatRaw(GetString(1160886))
                items(ConstantHashValue(20)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1160898), ConstantHashValue(0), ConstantHashValue(2939), ConstantHashValue(2940), GetString(1161000), ConstantHashValue(316), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(22)) = panel.BuildRangeButtonText(ConstantHashValue(109), GetString(1114607), GetString(1161030), ConstantHashValue(2902), ConstantHashValue(2941), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1161096), GetString(1159531), ConstantHashValue(2179), ConstantHashValue(2942))
                ' Case 4 shortens case 3's list. The heading becomes GetString(1192914), the slot
                ' ConstantHashValue(111) typed button is not built, and one range-text button
                ' remains in slot ConstantHashValue(15), now with last argument
                ' ConstantHashValue(243).
                items(ConstantHashValue(173)) = panel.FormatPlain(GetString(1192914))
                items(ConstantHashValue(15)) = panel.BuildRangeButtonText(ConstantHashValue(111), GetString(1190531), GetString(1170486), ConstantHashValue(2902), ConstantHashValue(243), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(1528)) = panel.FormatRaw(GetString(1170471))
                Dim labelPos1 As Integer = ConstantHashValue(147)
                Dim labelPos2 As Integer = labelPos1 + ConstantHashValue(173)
                Dim labelPos3 As Integer = labelPos2 + ConstantHashValue(206)
                Dim labelPos4 As Integer = labelPos3 + ConstantHashValue(206)
                Dim labelPos5 As Integer = labelPos4 + ConstantHashValue(146)
                Dim labelPos6 As Integer = labelPos5 + ConstantHashValue(32)
                Dim fieldWidth As Integer = ConstantHashValue(218)
                items(ConstantHashValue(135)) = panel.BuildLabelForIndex(ConstantHashValue(628))
                items(ConstantHashValue(1880)) = panel.BuildLabelWithHeight(GetString(1159629), labelPos3)
                items(ConstantHashValue(339)) = panel.BuildLabelForIndex(-1)
                items(ConstantHashValue(2397)) = panel.BuildLabelWithHeight(GetString(1159909), labelPos3)
                panel.Indent()
                items(ConstantHashValue(614)) = panel.BuildLabelWithHeight(GetString(1150012), labelPos4)
                items(ConstantHashValue(615)) = panel.BuildLabelWithHeight(GetString(1162066), labelPos5)
                panel.Unindent()
                items(ConstantHashValue(728)) = panel.BuildLabelForIndex(ConstantHashValue(630))
                items(ConstantHashValue(729)) = panel.FormatWithWidth("", fieldWidth, labelPos3)
                items(ConstantHashValue(730)) = panel.BuildLabelForIndex(ConstantHashValue(632))
                items(ConstantHashValue(731)) = panel.BuildLabelWithHeight(GetString(1159909), labelPos2)
                panel.Indent()
                items(ConstantHashValue(732)) = panel.BuildLabelWithHeight(GetString(1148065), labelPos3)
                items(ConstantHashValue(584)) = panel.BuildLabelWithHeight(GetString(1148847), labelPos4)
                items(ConstantHashValue(1790)) = panel.BuildLabelWithHeight(GetString(1179021), labelPos5)
                panel.Unindent()
                items(ConstantHashValue(2399)) = panel.BuildLabelForIndex(ConstantHashValue(635))
                items(ConstantHashValue(1327)) = panel.BuildLabelWithHeight(GetString(1179072), labelPos1)
                panel.Indent()
                items(ConstantHashValue(845)) = panel.BuildLabelWithHeight(GetString(1179233), labelPos6)
                items(ConstantHashValue(158)) = panel.BuildLabelWithHeight(GetString(1179296), labelPos6)
                items(ConstantHashValue(633)) = panel.BuildLabelWithHeight(GetString(1179363), labelPos6)
                panel.Unindent()
                items(ConstantHashValue(84)) = panel.BuildLabelForIndex(ConstantHashValue(635))
                items(ConstantHashValue(83)) = panel.BuildLabelWithHeight(GetString(1150012), labelPos2)
                panel.Indent()
                items(ConstantHashValue(843)) = panel.BuildLabelWithHeight(GetString(1176576), labelPos3)
                items(ConstantHashValue(984)) = panel.BuildLabelWithHeight(GetString(1176763), labelPos4)
                items(ConstantHashValue(659)) = panel.BuildLabelWithHeight(GetString(1176706), labelPos5)
                panel.Unindent()
                ' This row passes ConstantHashValue(2956) to BuildLabelForIndex, where case 3 passes
                ' ConstantHashValue(630) in the same row.
                items(ConstantHashValue(1495)) = panel.BuildLabelForIndex(ConstantHashValue(2956))
                items(ConstantHashValue(2402)) = panel.FormatWithWidth("", fieldWidth, labelPos3)
                items(ConstantHashValue(687)) = panel.BuildLabelForIndex(ConstantHashValue(632))
                items(ConstantHashValue(963)) = panel.BuildLabelWithHeight(GetString(1162066), labelPos2)
                panel.Indent()
                items(ConstantHashValue(708)) = panel.BuildLabelWithHeight(GetString(1162145), labelPos3)
                items(ConstantHashValue(77)) = panel.BuildLabelWithHeight(GetString(1160237), labelPos4)
                items(ConstantHashValue(740)) = panel.BuildLabelWithHeight(GetString(1160270), labelPos5)
                panel.Unindent()
                panel.MoveTo(ConstantHashValue(85), ConstantHashValue(1309))
                items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1112372))
                items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1112332), ConstantHashValue(1), ConstantHashValue(2038))
                items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1112434), ConstantHashValue(1), ConstantHashValue(2210), panel.ComposeText(GetString(1112401), ""))
                panel.Indent()
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), "", GetString(1112496), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
                panel.Unindent()
                ' Case 4 goes straight from Unindent to these label entries. Unlike cases 1, 2, 3 and
                ' 8, there is no LayoutDefault call before them.
                items(ConstantHashValue(191)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(637)) = panel.FormatDefault()
                items(ConstantHashValue(678)) = panel.BuildLabelB()
                ' Case 4 builds its right titles with rightSpan as ConstantHashValue(173), and the
                ' reassignment before the footers sets ConstantHashValue(32). The right footers
                ' therefore get a different last argument from the right titles even where a key
                ' repeats, as GetString(1147132) does in slots ConstantHashValue(18) and
                ' ConstantHashValue(644).
                Dim leftSpan As Integer = ConstantHashValue(146), rightSpan As Integer = ConstantHashValue(173), styleIndex As Integer = ConstantHashValue(206)
                items(ConstantHashValue(309)) = panel.TextHeadingC()
                panel.SavePage()
                items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1160406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1135129), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(708))
                items(ConstantHashValue(213)) = panel.MakeTitle(GetString(1156919), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1180146), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1147132), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1112745))
                items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantHashValue(12), GetString(1112740), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2957), items, panel, ConstantHashValue(191))
                panel.MoveTo(ConstantHashValue(149), ConstantHashValue(309))
                items(ConstantHashValue(166)) = panel.TextHeadingE()
                panel.SavePage()
                leftSpan = ConstantHashValue(146)
                rightSpan = ConstantHashValue(32)
                panel.SavePage()
                items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(221)) = panel.MakeFooter(GetString(1160406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(120)) = panel.MakeFooter(GetString(1135129), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(23)) = panel.MakeFooter(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(708))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1156919), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(65)) = panel.MakeFooter(GetString(1178973), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(644)) = panel.MakeFooter(GetString(1147132), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1112727))
                panel.SavePage()
                panel.SetLeftMargin(ConstantHashValue(146))
                ' Case 4's first button group starts at slot ConstantHashValue(526) with keys
                ' GetString(1187313) and GetString(1187377). Slot ConstantHashValue(261), the last
                ' button of case 3's first group, moves to the head of the second group here.
                items(ConstantHashValue(526)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1187313), GetString(1187377), ConstantHashValue(2958), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083422), GetString(1125806), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083406), GetString(1125862), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112588), GetString(1142442), ConstantHashValue(1009), ConstantHashValue(223))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178853), GetString(1178823), ConstantHashValue(2950), ConstantHashValue(223))
                items(ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178987), GetString(1178968), ConstantHashValue(2951), ConstantHashValue(223))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(1290))
                ' The second group's margin is ConstantHashValue(206) in case 4, against
                ' ConstantHashValue(95) in cases 2 and 3. It is a separate call of the expression
                ' that gives styleIndex, so either one can be changed without the other.
                panel.SetLeftMargin(ConstantHashValue(206))
                items(ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178973), GetString(1178966), ConstantHashValue(2952), ConstantHashValue(223))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135129), GetString(1161884), ConstantHashValue(2930), ConstantHashValue(223))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135230), GetString(1161983), ConstantHashValue(2931), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1156919), GetString(1161975), ConstantHashValue(2932), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112591), GetString(1129347), ConstantHashValue(2919), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1147132), GetString(1151296), ConstantHashValue(2953), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
            Case 8
                caption = GetString(1085223)
                upperBound = ConstantHashValue(1528)
                ReDim items(upperBound + ConstantHashValue(1) - 1)
                ' ConstantHashValue(265) also sets the row height before the right titles and
                ' footers of this case. ConstantHashValue(629) is also the BuildLabelForIndex argument in the
                ' second table row.
                panel.BeginPage(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(629), ConstantHashValue(1) <> 0)
                Dim titlePart1 As String = GetString(1228199), titlePart2 As String = GetString(1228274), titlePart3 As String = GetString(1228244)
                Dim title As String = panel.ComposeText(titlePart1 + titlePart2 + titlePart3, "")
                ' FormatCellRange takes one more argument than FormatCellWithValue:
                ' ConstantHashValue(2959), placed before the title. The title therefore moves from
                ' third to fourth position, while the target remains slot ConstantHashValue(1).
                items(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(1), ConstantHashValue(2915), ConstantHashValue(2959), title, ConstantHashValue(137))
                items(ConstantHashValue(62)) = panel.BuildLabelPositioned(GetString(1178180), ConstantHashValue(451), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(208)) = panel.BuildLabelPositioned(GetString(1178267), ConstantHashValue(451), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Only case 8 opens with this extra group: a heading in slot
                ' ConstantHashValue(111) and a typed button in slot ConstantHashValue(118). That
                ' button's third argument is ConstantHashValue(1), where every other typed button
                ' passes ConstantHashValue(0). The group ends with a BuildFullButtonSize in slot
                ' ConstantHashValue(108), called with ConstantHashValue(7) first and outside any
                ' Indent.
                items(ConstantHashValue(111)) = panel.FormatPlain(GetString(1199104))
                items(ConstantHashValue(118)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1199292), ConstantHashValue(1), ConstantHashValue(2960), ConstantHashValue(246), GetString(1199350), ConstantHashValue(245))
                items(ConstantHashValue(108)) = panel.BuildFullButtonSize(ConstantHashValue(7), GetString(1199383), GetString(1199464), ConstantHashValue(338))
                items(ConstantHashValue(10)) = panel.FormatPlain(GetString(1178357))
                items(ConstantHashValue(25)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1178395), ConstantHashValue(0), ConstantHashValue(585), ConstantHashValue(2961), "", ConstantHashValue(338), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1085264))
                items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1085322))
                items(ConstantHashValue(9)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(1083422), GetString(1083401), ConstantHashValue(174), ConstantHashValue(175))
                items(ConstantHashValue(112)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(1083406), GetString(1083462), ConstantHashValue(43), ConstantHashValue(176))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1115140))
                items(ConstantHashValue(2)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1164749), GetString(1116003), ConstantHashValue(2179), ConstantHashValue(1699))
                ' buttonHeight holds ConstantHashValue(316) and feeds the typed buttons in slots
                ' ConstantHashValue(7) and ConstantHashValue(137). The slot ConstantHashValue(20)
                ' button further down writes ConstantHashValue(316) directly, so changing
                ' buttonHeight leaves that button as it is.
                Dim buttonHeight As Integer = ConstantHashValue(316)
                items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1087922))
                ' Each part goes through ComposeText on its own before the parts are joined. The titles
                ' work the other way: their parts are joined first, and ComposeText sees the whole
                ' string.
                Dim formatPart1 As String = panel.ComposeText(GetString(1225460), "")
                Dim formatPart2 As String = panel.ComposeText(GetString(1228641), "")
                items(ConstantHashValue(7)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1228735), ConstantHashValue(0), ConstantHashValue(2962), ConstantHashValue(263), formatPart1 + formatPart2, buttonHeight)
                items(ConstantHashValue(113)) = panel.FormatRaw(GetString(1224750))
                items(ConstantHashValue(137)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1224857), ConstantHashValue(0), ConstantHashValue(2963), ConstantHashValue(162), GetString(1224953), buttonHeight)
                ' The same pairing as in cases 2 to 4 applies here. The BuildFullButtonSize entry
                ' that follows repeats this button's caption key (GetString(1224918)), and the next
                ' pair repeats GetString(1196761).
                items(ConstantHashValue(138)) = panel.BuildRangeButton(ConstantHashValue(356), GetString(1224918), GetString(1170486), ConstantHashValue(1126), ConstantHashValue(311))
                panel.Indent()
                items(ConstantHashValue(328)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1225011), GetString(1224918), ConstantHashValue(338))
                panel.Unindent()
                items(ConstantHashValue(329)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1196761), GetString(1224960), ConstantHashValue(2964), ConstantHashValue(266))
                panel.Indent()
                items(ConstantHashValue(82)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1199991), GetString(1196761), ConstantHashValue(338))
                panel.Unindent()
                ' Slot ConstantHashValue(303) closes case 8's first pair run with an unpaired
                ' range button, as slot ConstantHashValue(810) closes the second run below. The
                ' FormatRaw heading in slot ConstantHashValue(19) then starts the run that cases 2
                ' to 4 also build.
                items(ConstantHashValue(303)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1196826), GetString(1203251), ConstantHashValue(2965), ConstantHashValue(2966))
                items(ConstantHashValue(19)) = panel.FormatRaw(GetString(1203235))
                items(ConstantHashValue(233)) = panel.BuildToolButtonBasic(ConstantHashValue(12))
                Dim hintPart1 As String = GetString(1203398), hintPart2 As String = GetString(1203646), hintPart3 As String = GetString(1203651)
                Dim hintPart4 As String = GetString(1199700)
                items(ConstantHashValue(45)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1179557), ConstantHashValue(0), ConstantHashValue(2935), ConstantHashValue(1877), hintPart1 + hintPart2 + hintPart3 + hintPart4, ConstantHashValue(116))
                items(ConstantHashValue(340)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1179642), GetString(1177665), ConstantHashValue(803), ConstantHashValue(1916))
                panel.Indent()
                items(ConstantHashValue(220)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1177843), GetString(1179642), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(209)) = panel.BuildRangeButton(ConstantHashValue(356), GetString(1177875), GetString(1083462), ConstantHashValue(1126), ConstantHashValue(1924))
                panel.Indent()
                items(ConstantHashValue(212)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132209), GetString(1177875), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(47)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1164469), GetString(1132300), ConstantHashValue(253), ConstantHashValue(2936))
                panel.Indent()
                items(ConstantHashValue(524)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1132541), GetString(1164469), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(46)) = panel.BuildRangeButton(ConstantHashValue(252), GetString(1160763), GetString(1130549), ConstantHashValue(253), ConstantHashValue(2937))
                panel.Indent()
                items(ConstantHashValue(44)) = panel.BuildFullButtonSize(ConstantHashValue(1), GetString(1130504), GetString(1160763), ConstantHashValue(116))
                panel.Unindent()
                items(ConstantHashValue(810)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1160806), GetString(1113935), ConstantHashValue(194), ConstantHashValue(2938))
                ' In cases 1 to 8, slot ConstantHashValue(104) holds a FormatRaw heading, with key
                ' GetString(1114448) in cases 1 and 2, GetString(1160886) in cases 3 and 4, and
                ' GetString(1225703) here. The typed button in slot ConstantHashValue(20) follows
                ' it each time.
                items(ConstantHashValue(104)) = panel.FormatRaw(GetString(1225703))
                items(ConstantHashValue(20)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1215631), ConstantHashValue(0), ConstantHashValue(2939), ConstantHashValue(2967), GetString(1161000), ConstantHashValue(316))
                items(ConstantHashValue(22)) = panel.BuildRangeButtonText(ConstantHashValue(109), GetString(1114607), GetString(1161030), ConstantHashValue(2902), ConstantHashValue(2941), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(12)) = panel.BuildRangeButton(ConstantHashValue(92), GetString(1161096), GetString(1159531), ConstantHashValue(2179), ConstantHashValue(2942))
                items(ConstantHashValue(1528)) = panel.FormatRaw(GetString(1170471))
                Dim labelPos1 As Integer = ConstantHashValue(147)
                Dim labelPos2 As Integer = labelPos1 + ConstantHashValue(173)
                Dim labelPos3 As Integer = labelPos2 + ConstantHashValue(206)
                Dim labelPos4 As Integer = labelPos3 + ConstantHashValue(206)
                Dim labelPos5 As Integer = labelPos4 + ConstantHashValue(146)
                Dim labelPos6 As Integer = labelPos5 + ConstantHashValue(32)
                Dim fieldWidth As Integer = ConstantHashValue(218)
                items(ConstantHashValue(135)) = panel.BuildLabelForIndex(ConstantHashValue(628))
                items(ConstantHashValue(1880)) = panel.BuildLabelWithHeight(GetString(1159629), labelPos3)
                items(ConstantHashValue(339)) = panel.BuildLabelForIndex(ConstantHashValue(629))
                items(ConstantHashValue(2397)) = panel.BuildLabelWithHeight(GetString(1159909), labelPos3)
                panel.Indent()
                items(ConstantHashValue(614)) = panel.BuildLabelWithHeight(GetString(1150012), labelPos4)
                items(ConstantHashValue(615)) = panel.BuildLabelWithHeight(GetString(1162066), labelPos5)
                panel.Unindent()
                ' Case 8 passes its own BuildLabelForIndex values through the table:
                ' ConstantHashValue(2400), ConstantHashValue(2968) and ConstantHashValue(2401).
                ' Case 3 passes ConstantHashValue(630), ConstantHashValue(632) and
                ' ConstantHashValue(635) in the same rows. Slots, text keys and label positions
                ' are otherwise unchanged.
                items(ConstantHashValue(728)) = panel.BuildLabelForIndex(ConstantHashValue(2400))
                items(ConstantHashValue(729)) = panel.FormatWithWidth("", fieldWidth, labelPos3)
                items(ConstantHashValue(730)) = panel.BuildLabelForIndex(ConstantHashValue(2968))
                items(ConstantHashValue(731)) = panel.BuildLabelWithHeight(GetString(1159909), labelPos2)
                panel.Indent()
                items(ConstantHashValue(732)) = panel.BuildLabelWithHeight(GetString(1148065), labelPos3)
                items(ConstantHashValue(584)) = panel.BuildLabelWithHeight(GetString(1148847), labelPos4)
                items(ConstantHashValue(1790)) = panel.BuildLabelWithHeight(GetString(1179021), labelPos5)
                panel.Unindent()
                items(ConstantHashValue(2399)) = panel.BuildLabelForIndex(ConstantHashValue(2401))
                items(ConstantHashValue(1327)) = panel.BuildLabelWithHeight(GetString(1179072), labelPos1)
                panel.Indent()
                ' This group holds five labels at labelPos6, two more than in cases 3 and 4, in
                ' slots ConstantHashValue(335) and ConstantHashValue(336). Its first key is
                ' GetString(1203023), where those cases use GetString(1179233).
                items(ConstantHashValue(845)) = panel.BuildLabelWithHeight(GetString(1203023), labelPos6)
                items(ConstantHashValue(158)) = panel.BuildLabelWithHeight(GetString(1179296), labelPos6)
                items(ConstantHashValue(633)) = panel.BuildLabelWithHeight(GetString(1179363), labelPos6)
                items(ConstantHashValue(335)) = panel.BuildLabelWithHeight(GetString(1201393), labelPos6)
                items(ConstantHashValue(336)) = panel.BuildLabelWithHeight(GetString(1221390), labelPos6)
                panel.Unindent()
                items(ConstantHashValue(84)) = panel.BuildLabelForIndex(ConstantHashValue(2401))
                items(ConstantHashValue(83)) = panel.BuildLabelWithHeight(GetString(1150012), labelPos2)
                panel.Indent()
                items(ConstantHashValue(843)) = panel.BuildLabelWithHeight(GetString(1176576), labelPos3)
                items(ConstantHashValue(984)) = panel.BuildLabelWithHeight(GetString(1176763), labelPos4)
                items(ConstantHashValue(659)) = panel.BuildLabelWithHeight(GetString(1176706), labelPos5)
                panel.Unindent()
                items(ConstantHashValue(1495)) = panel.BuildLabelForIndex(ConstantHashValue(2400))
                items(ConstantHashValue(2402)) = panel.FormatWithWidth("", fieldWidth, labelPos3)
                items(ConstantHashValue(687)) = panel.BuildLabelForIndex(ConstantHashValue(2968))
                items(ConstantHashValue(963)) = panel.BuildLabelWithHeight(GetString(1162066), labelPos2)
                panel.Indent()
                items(ConstantHashValue(708)) = panel.BuildLabelWithHeight(GetString(1162145), labelPos3)
                items(ConstantHashValue(77)) = panel.BuildLabelWithHeight(GetString(1160237), labelPos4)
                items(ConstantHashValue(740)) = panel.BuildLabelWithHeight(GetString(1160270), labelPos5)
                panel.Unindent()
                panel.MoveTo(ConstantHashValue(85), ConstantHashValue(1309))
                items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1112372))
                items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1112332), ConstantHashValue(1), ConstantHashValue(2038))
                items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1112434), ConstantHashValue(1), ConstantHashValue(2210), panel.ComposeText(GetString(1112401), ""))
                panel.Indent()
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), "", GetString(1112496), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
                panel.Unindent()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), items, panel)
                items(ConstantHashValue(191)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(637)) = panel.FormatDefault()
                items(ConstantHashValue(678)) = panel.BuildLabelB()
                ' Only case 8 starts leftSpan at ConstantHashValue(203) instead of
                ' ConstantHashValue(146). Its button margins match its spans:
                ' ConstantHashValue(203) for the first group and ConstantHashValue(472), the
                ' rightSpan value, for the second. Both spans are assigned the same expressions
                ' again before the footers, so titles and footers on each side share one value.
                Dim leftSpan As Integer = ConstantHashValue(203), rightSpan As Integer = ConstantHashValue(472), styleIndex As Integer = ConstantHashValue(206)
                items(ConstantHashValue(309)) = panel.TextHeadingC()
                panel.SavePage()
                ' Case 8 writes its first left title, key GetString(1083422), to slot
                ' ConstantHashValue(4). Every other layout puts that title in slot
                ' ConstantHashValue(3), and case 1 uses slot ConstantHashValue(4) for a right
                ' title.
                items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1160406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(147)) = panel.MakeTitle(GetString(1208081), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(110)) = panel.MakeTitle(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(213)) = panel.MakeTitle(GetString(1206271), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), leftSpan)
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(265))
                items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1178973), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1203782), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(119)) = panel.MakeTitle(GetString(1202230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(114)) = panel.MakeTitle(GetString(1202270), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1112745))
                items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantHashValue(12), GetString(1112740), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(2969), items, panel, ConstantHashValue(191))
                panel.MoveTo(ConstantHashValue(149), ConstantHashValue(309))
                items(ConstantHashValue(166)) = panel.TextHeadingE()
                panel.SavePage()
                leftSpan = ConstantHashValue(203)
                rightSpan = ConstantHashValue(472)
                panel.SavePage()
                items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(221)) = panel.MakeFooter(GetString(1160406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(120)) = panel.MakeFooter(GetString(1208081), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                items(ConstantHashValue(23)) = panel.MakeFooter(GetString(1135230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), leftSpan)
                ' Case 8 splits its footers five and five with row height ConstantHashValue(265).
                ' GetString(1206271), the last left title, becomes the first right footer in slot
                ' ConstantHashValue(21). Its footer is therefore built with rightSpan, while its
                ' title took leftSpan.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.SetRowHeight(ConstantHashValue(265))
                items(ConstantHashValue(21)) = panel.MakeFooter(GetString(1206271), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(65)) = panel.MakeFooter(GetString(1178973), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(204)) = panel.MakeFooter(GetString(1202230), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                items(ConstantHashValue(821)) = panel.MakeFooter(GetString(1202270), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), styleIndex, ConstantHashValue(0), rightSpan)
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
                items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1112727))
                panel.SavePage()
                panel.SetLeftMargin(ConstantHashValue(203))
                ' Case 8's first button group has seven buttons. The last pairs second key
                ' GetString(1161884) and ConstantHashValue(2930) with caption GetString(1208081),
                ' where cases 2, 3 and 4 pair them with GetString(1135129).
                items(ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1103937), GetString(1228534), ConstantHashValue(2970), ConstantHashValue(223))
                items(ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083422), GetString(1125806), ConstantHashValue(224), ConstantHashValue(223))
                items(ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083406), GetString(1125862), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112588), GetString(1142442), ConstantHashValue(1009), ConstantHashValue(223))
                items(ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178853), GetString(1178823), ConstantHashValue(2950), ConstantHashValue(223))
                items(ConstantHashValue(51)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178987), GetString(1178968), ConstantHashValue(2951), ConstantHashValue(223))
                items(ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1208081), GetString(1161884), ConstantHashValue(2930), ConstantHashValue(223))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                ' Case 8's second button group uses row height ConstantHashValue(136), where the
                ' other layouts use ConstantHashValue(1290), and margin ConstantHashValue(472). It
                ' holds six buttons and ends with slot ConstantHashValue(526), which cases 3 and 4
                ' fill in their first group.
                panel.SetRowHeight(ConstantHashValue(136))
                panel.SetLeftMargin(ConstantHashValue(472))
                items(ConstantHashValue(57)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1135230), GetString(1161983), ConstantHashValue(2931), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1206271), GetString(1161975), ConstantHashValue(2932), ConstantHashValue(223))
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112591), GetString(1129347), ConstantHashValue(2919), ConstantHashValue(223))
                items(ConstantHashValue(261)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1178973), GetString(1178966), ConstantHashValue(2952), ConstantHashValue(223))
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1202230), GetString(1215440), ConstantHashValue(2971), ConstantHashValue(223))
                items(ConstantHashValue(526)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1202270), GetString(1218590), ConstantHashValue(2972), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                panel.SetRowHeight(ConstantHashValue(0))
            Case Else
                ' Unmatched offsets exit without touching caption, upperBound, items or panel.
                ' BuildControlLayout is a Sub, so nothing marks this outcome. For offsets 5, 6 or
                ' 7, or any negative offset, the caller gets back exactly what it passed,
                ' including a Nothing or earlier items array.
                Exit Sub
        End Select
        ' This Exit Sub keeps the finished Case blocks from running on into the labelled block
        ' below. Without it, the case 0 code would follow each layout built in cases 1 to 8. Its
        ' ReDim would discard the entries just built, and its panel calls would add to the page
        ' state.
        Exit Sub
1:      GoTo 4
4:
        ' Only Case 0 reaches this line, through labels 1 and 4, and caption is already set when
        ' it does. upperBound and the ReDim below use the same expressions as cases 1 and 2, and
        ' the ReDim again drops whatever array the caller passed in.
        upperBound = ConstantHashValue(708)
        ' SetPageVisibility takes ConstantHashValue(160) as its second argument here, as in case
        ' 2, where case 1 passes ConstantHashValue(1290). As on every building path, the ReDim
        ' runs before the first panel call.
        ReDim items(upperBound + ConstantHashValue(1) - 1) : panel.SetPageVisibility(ConstantHashValue(353), ConstantHashValue(160), ConstantHashValue(1) <> 0)
        ' The names in this block (guiTitle, guiLeftSpan, guiRightSpan, guiStyle) sit at method
        ' level. In Visual Basic, a local declared inside a Case block may not share a name with a
        ' method-level local. Reusing title, leftSpan or styleIndex here would make the Case-block
        ' declarations clash with them. Unlike the numbered cases, the heading comes from a single
        ' GetString string, not three joined parts.
        Dim guiTitle As String = panel.ComposeText(GetString(1085289), "")
        ' The heading goes to slot ConstantHashValue(1880), with ConstantHashValue(2893) and
        ' ConstantHashValue(728), not to slot ConstantHashValue(1) as in cases 1 to 8. Slot
        ' ConstantHashValue(1) is taken further down by the title with GetString(1112591). A heading
        ' placed there would be overwritten by that later assignment.
        items(ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2893), guiTitle, ConstantHashValue(728))
        items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1085264))
        items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1085322))
        items(ConstantHashValue(9)) = panel.BuildRangeButton(ConstantHashValue(3), GetString(1083422), GetString(1083401), ConstantHashValue(174), ConstantHashValue(175))
        items(ConstantHashValue(112)) = panel.BuildRangeButton(ConstantHashValue(4), GetString(1083406), GetString(1083462), ConstantHashValue(43), ConstantHashValue(2173))

        ' toolWidth feeds four tool buttons. Slots ConstantHashValue(173) and
        ' ConstantHashValue(810) get toolWidth itself, and slots ConstantHashValue(27) and
        ' ConstantHashValue(214) get toolWidth - ConstantHashValue(3). Changing toolWidth moves
        ' all four together, and the later two stay ConstantHashValue(3) below the first two.
        Dim toolWidth As Integer = ConstantHashValue(1232)
        items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1083643))
        items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1083724))
        ' These two identical calls and the later pair with ConstantHashValue(2198) are the only
        ' BuildToolButton calls in the method; cases 1 to 8 use BuildToolButtonBasic instead. Each
        ' slot holds the result of its own call, made one after the other on the same panel.
        items(ConstantHashValue(173)) = panel.BuildToolButton(ConstantHashValue(1), toolWidth, ConstantHashValue(1936))
        items(ConstantHashValue(810)) = panel.BuildToolButton(ConstantHashValue(1), toolWidth, ConstantHashValue(1936))
        ' BuildButtonWithHeight is used only here. It takes the five-argument BuildButtonBasic
        ' shape, ConstantHashValue(7) first, with ConstantHashValue(149) appended.
        ' ConstantHashValue(1901) stands in the place where BuildButtonBasic calls pass
        ' ConstantHashValue(223).
        items(ConstantHashValue(23)) = panel.BuildButtonWithHeight(ConstantHashValue(7), GetString(1082468), GetString(1082442), ConstantHashValue(454), ConstantHashValue(1901), ConstantHashValue(149))
        Dim sizeHint As String = panel.ComposeText(GetString(1082444), "")
        ' This button and the one in slot ConstantHashValue(258) share caption key GetString(1082611).
        ' They differ in hint, in fourth and fifth arguments, and in the last argument
        ' (ConstantHashValue(316) against ConstantHashValue(353)).
        items(ConstantHashValue(21)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1082611), ConstantHashValue(0), ConstantHashValue(2894), ConstantHashValue(2895), sizeHint, ConstantHashValue(316))
        ' The BuildButtonSimple calls in this input section all end with "",
        ' ConstantHashValue(160), ConstantHashValue(0) and ConstantHashValue(0). The one in the
        ' shared label block ends with "", ConstantHashValue(206), ConstantHashValue(659) and
        ' ConstantHashValue(1), and it has an empty caption.
        items(ConstantHashValue(110)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(1082786), GetString(1082762), ConstantHashValue(175), ConstantHashValue(1976), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(213)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(1082832), GetString(1081733), ConstantHashValue(175), ConstantHashValue(1886), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(147)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1081836), GetString(1081899), ConstantHashValue(2179), ConstantHashValue(1888))
        ' The range buttons in slots ConstantHashValue(147) and ConstantHashValue(119) share first
        ' argument ConstantHashValue(113), second text GetString(1081899) and fourth argument
        ' ConstantHashValue(2179). They differ in caption and last argument. GetString(1081899) is
        ' also the second text of case 1's slot ConstantHashValue(12) button.
        items(ConstantHashValue(119)) = panel.BuildRangeButton(ConstantHashValue(113), GetString(1081888), GetString(1081899), ConstantHashValue(2179), ConstantHashValue(1881))
        ' Each input group here ends with a BuildSpacedButtonSimple that has ConstantHashValue(0)
        ' first and GetString(1081923) as its third argument. The groups ending at slots
        ' ConstantHashValue(103), ConstantHashValue(114) and ConstantHashValue(251) follow the
        ' same pattern.
        items(ConstantHashValue(111)) = panel.BuildSpacedButtonSimple(ConstantHashValue(0), GetString(1081952), GetString(1081923), ConstantHashValue(1882), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        Dim sampleHint As String = panel.ComposeText(GetString(1087674), "")
        items(ConstantHashValue(258)) = panel.BuildTypedButtonHeight(ConstantHashValue(1), GetString(1082611), ConstantHashValue(0), ConstantHashValue(2896), ConstantHashValue(1970), sampleHint, ConstantHashValue(353))
        items(ConstantHashValue(170)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(1087642), GetString(1081733), ConstantHashValue(175), ConstantHashValue(1974), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(103)) = panel.BuildSpacedButtonSimple(ConstantHashValue(0), GetString(1087726), GetString(1081923), ConstantHashValue(1972), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1087804))
        ' Slot ConstantHashValue(198) is the only range button with first argument
        ' ConstantHashValue(887). It comes before FormatPlain(GetString(1087922)), the text every
        ' layout writes to slot ConstantHashValue(116).
        items(ConstantHashValue(198)) = panel.BuildRangeButton(ConstantHashValue(887), GetString(1087791), GetString(1087838), ConstantHashValue(2897), ConstantHashValue(2898))
        items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1087922))
        ' The FormatRaw entries in slots ConstantHashValue(16) and ConstantHashValue(53) each
        ' start the same pattern. A BuildToolButton at toolWidth - ConstantHashValue(3) comes
        ' first, then a typed button, a simple button, and a BuildSpacedButtonSimple with
        ' GetString(1081923) third. Adding a section means keeping that order.
        items(ConstantHashValue(16)) = panel.FormatRaw(GetString(1086498))
        items(ConstantHashValue(27)) = panel.BuildToolButton(ConstantHashValue(1), toolWidth - ConstantHashValue(3), ConstantHashValue(2198))
        panel.ComposeText(GetString(1086582), "")
        items(ConstantHashValue(108)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1108826), ConstantHashValue(0), ConstantHashValue(2661), ConstantHashValue(232), GetString(1106722), ConstantHashValue(316), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(109)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(1106811), GetString(1106799), ConstantHashValue(175), ConstantHashValue(237), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(114)) = panel.BuildSpacedButtonSimple(ConstantHashValue(0), GetString(1113118), GetString(1081923), ConstantHashValue(1356), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(53)) = panel.FormatRaw(GetString(1113200))
        items(ConstantHashValue(214)) = panel.BuildToolButton(ConstantHashValue(1), toolWidth - ConstantHashValue(3), ConstantHashValue(2198))
        Dim outputHint As String = panel.ComposeText(GetString(1113455), "")
        ' outputHint is composed just before the typed button that takes it. This button's seventh
        ' argument, ConstantHashValue(353), matches the slot ConstantHashValue(258) button rather
        ' than the ConstantHashValue(316) of slots ConstantHashValue(21) and
        ' ConstantHashValue(108).
        items(ConstantHashValue(146)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1113532), ConstantHashValue(0), ConstantHashValue(2899), ConstantHashValue(1359), outputHint, ConstantHashValue(353), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(248)) = panel.BuildButtonSimple(ConstantHashValue(7), GetString(1113550), GetString(1113653), ConstantHashValue(2900), ConstantHashValue(1336), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(251)) = panel.BuildSpacedButtonSimple(ConstantHashValue(0), GetString(1113689), GetString(1081923), ConstantHashValue(2901), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(634)) = panel.FormatRaw(GetString(1113785))
        ' The output section ends with FormatRaw(GetString(1113785)) in slot
        ' ConstantHashValue(634) and this range-text button in slot ConstantHashValue(6). Case 1
        ' also writes FormatRaw to slot ConstantHashValue(634), with key GetString(1114306), and
        ' uses GetString(1113935) on its slot ConstantHashValue(6) button.
        items(ConstantHashValue(6)) = panel.BuildRangeButtonText(ConstantHashValue(111), GetString(1113963), GetString(1113935), ConstantHashValue(2902), ConstantHashValue(2903), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

        ' This last input group fills slots ConstantHashValue(339), ConstantHashValue(45) and
        ' ConstantHashValue(212). In cases 3, 4 and 8 those slots hold a BuildLabelForIndex entry,
        ' the typed button with the four-part hint, and a BuildFullButtonSize entry. A slot
        ' therefore holds different kinds of entry in different layouts.
        items(ConstantHashValue(339)) = panel.FormatPlain(GetString(1112133))
        items(ConstantHashValue(45)) = panel.BuildTypedButtonSimple(ConstantHashValue(1), GetString(1112318), ConstantHashValue(0), ConstantHashValue(2904), ConstantHashValue(2905), GetString(1112278), ConstantHashValue(338), ConstantHashValue(0), ConstantHashValue(0))
        items(ConstantHashValue(212)) = panel.BuildRangeButtonText(ConstantHashValue(279), GetString(1112268), GetString(1112368), ConstantHashValue(1257), ConstantHashValue(2906), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))

        panel.MoveTo(ConstantHashValue(85), ConstantHashValue(1309))
        items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1112372))
        items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1112332), ConstantHashValue(1), ConstantHashValue(2038))
        items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1112434), ConstantHashValue(1), ConstantHashValue(2210), panel.ComposeText(GetString(1112401), ""))
        panel.Indent()
        items(ConstantHashValue(271)) = panel.BuildButtonSimple(ConstantHashValue(7), "", GetString(1112496), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
        panel.Unindent()

        ' Like case 4, this block goes from Unindent straight to BuildLabelA without a
        ' LayoutDefault call. BuildLabelA, BuildLabelC, FormatDefault and BuildLabelB are built
        ' right after the shared label block.
        items(ConstantHashValue(191)) = panel.BuildLabelA()
        items(ConstantHashValue(98)) = panel.BuildLabelC()
        items(ConstantHashValue(708)) = panel.FormatDefault()
        items(ConstantHashValue(678)) = panel.BuildLabelB()
        ' guiLeftSpan starts at ConstantHashValue(89) and feeds the six left titles, and
        ' guiRightSpan, ConstantHashValue(199), feeds the five right ones. guiStyle, like
        ' styleIndex in the cases, stays ConstantHashValue(206) for every title and footer.
        Dim guiLeftSpan As Integer = ConstantHashValue(89), guiRightSpan As Integer = ConstantHashValue(199), guiStyle As Integer = ConstantHashValue(206)

        items(ConstantHashValue(309)) = panel.TextHeadingC()
        panel.SavePage()

        ' This layout has six left titles, against four in case 1. The key GetString(1112608) in
        ' slot ConstantHashValue(8) reappears as the caption of the slot ConstantHashValue(218)
        ' button. GetString(1112574) in slot ConstantHashValue(64) reappears as the caption of the
        ' slot ConstantHashValue(58) button.
        items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1112574), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1112542), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(8)) = panel.MakeTitle(GetString(1112608), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1112602), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiLeftSpan)

        panel.BackupPage(ConstantHashValue(1) <> 0)
        panel.RestorePage()
        panel.SetRowHeight(ConstantHashValue(708))
        ' The five right titles use guiRightSpan and row height ConstantHashValue(708). Their keys
        ' GetString(1112591) and GetString(1112579) reappear as both footers and buttons, and
        ' GetString(1112585) reappears only as a button.
        items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1112607), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiRightSpan)
        items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1112585), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiRightSpan)
        items(ConstantHashValue(25)) = panel.MakeTitle(GetString(1112588), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiRightSpan)
        items(ConstantHashValue(1)) = panel.MakeTitle(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiRightSpan)
        items(ConstantHashValue(12)) = panel.MakeTitle(GetString(1112579), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), guiStyle, ConstantHashValue(0), guiRightSpan)

        panel.RestoreBackup(ConstantHashValue(1) <> 0)
        panel.SetRowHeight(ConstantHashValue(0))
        panel.SetRowHeight(ConstantHashValue(0))
        items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1112745))
        items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(ConstantHashValue(12), GetString(1112740), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
        PanelLayoutHelper.LayoutPanel(ConstantHashValue(2907), items, panel, ConstantHashValue(218))

        panel.MoveTo(ConstantHashValue(149), ConstantHashValue(309))

        items(ConstantHashValue(166)) = panel.TextHeadingE()
        panel.SavePage()

        ' guiLeftSpan changes from ConstantHashValue(89) to ConstantHashValue(146) before any
        ' footer is built. The left titles above already took ConstantHashValue(89), so the left
        ' titles and the footers get different last arguments. Moving this assignment above the
        ' titles would change the titles too.
        guiLeftSpan = ConstantHashValue(146)
        guiRightSpan = ConstantHashValue(95)

        ' The footers form one group of four, all with guiLeftSpan. They share slots
        ' ConstantHashValue(24), ConstantHashValue(41) and ConstantHashValue(203) with the case 1
        ' and 2 footers and add slot ConstantHashValue(249). Two of the keys, GetString(1112591)
        ' and GetString(1112579), come from the right titles.
        items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1083422), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1083406), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1112591), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), guiStyle, ConstantHashValue(0), guiLeftSpan)
        items(ConstantHashValue(249)) = panel.MakeFooter(GetString(1112579), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), guiStyle, ConstantHashValue(0), guiLeftSpan)
        panel.SetRowHeight(ConstantHashValue(0))
        items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1112727))
        panel.SavePage()

        panel.SetLeftMargin(ConstantHashValue(146))
        items(ConstantHashValue(262)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1103937), GetString(1125700), ConstantHashValue(2908), ConstantHashValue(223))
        items(ConstantHashValue(59)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083422), GetString(1125806), ConstantHashValue(224), ConstantHashValue(223))
        items(ConstantHashValue(117)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1083406), GetString(1125862), ConstantHashValue(225), ConstantHashValue(223))
        ' Slot ConstantHashValue(115) gets GetString(1125841) with ConstantHashValue(2511) here.
        ' Cases 1 to 8 place GetString(1112588) with ConstantHashValue(1009) in that slot.
        items(ConstantHashValue(115)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1125841), GetString(1125951), ConstantHashValue(2511), ConstantHashValue(223))
        ' Slots ConstantHashValue(58) and ConstantHashValue(11) hold buttons with different
        ' captions, GetString(1112574) and GetString(1124697), that share the second key
        ' GetString(1124612). They differ in fourth argument: ConstantHashValue(2909) against
        ' ConstantHashValue(2910).
        items(ConstantHashValue(58)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112574), GetString(1124612), ConstantHashValue(2909), ConstantHashValue(223))
        items(ConstantHashValue(11)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1124697), GetString(1124612), ConstantHashValue(2910), ConstantHashValue(223))
        panel.BackupPage(ConstantHashValue(1) <> 0)
        panel.RestorePage()
        panel.SetRowHeight(ConstantHashValue(1290))

        ' The second group's margin, ConstantHashValue(89), is the expression guiLeftSpan started
        ' with. The first group's ConstantHashValue(146) is the expression it was reassigned to.
        ' The row height ConstantHashValue(1290) set just before matches cases 1 to 4.
        panel.SetLeftMargin(ConstantHashValue(89))
        items(ConstantHashValue(50)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1124693), GetString(1124793), ConstantHashValue(2509), ConstantHashValue(223))
        items(ConstantHashValue(55)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1124780), GetString(1124765), ConstantHashValue(2663), ConstantHashValue(223))
        ' Slot ConstantHashValue(218) is written after LayoutPanel ran with ConstantHashValue(218)
        ' as its last argument, so this button is not yet in items when LayoutPanel runs.
        items(ConstantHashValue(218)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112608), GetString(1122614), ConstantHashValue(2911), ConstantHashValue(223))

        items(ConstantHashValue(54)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112585), GetString(1122585), ConstantHashValue(2912), ConstantHashValue(223))
        ' This layout pairs GetString(1112591) and GetString(1129347) with
        ' ConstantHashValue(2913). Cases 1 to 8 pair the same two keys with
        ' ConstantHashValue(2919).
        items(ConstantHashValue(60)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112591), GetString(1129347), ConstantHashValue(2913), ConstantHashValue(223))

        items(ConstantHashValue(527)) = panel.BuildButtonBasic(ConstantHashValue(7), GetString(1112579), GetString(1129457), ConstantHashValue(2914), ConstantHashValue(223))
        panel.RestoreBackup(ConstantHashValue(1) <> 0)
        ' This is the last statement on the case 0 path, and it mirrors the close of every Case
        ' block: RestoreBackup, then SetRowHeight(ConstantHashValue(0)). Anything appended after
        ' it would be built in the state these two calls leave, after the second button group has
        ' been closed.
        panel.SetRowHeight(ConstantHashValue(0))
    End Sub

End Module
