''' <summary>
''' The module holds no fields of its own, so two calls share state only through the arguments the
''' caller passes back in. BuildPanel returns everything through its ByRef arguments.
''' </summary>
Module PanelBuilder2


    ''' <summary>
    ''' Fills the item list for the screen chosen by _value. When a Case matches, it sets
    ''' _labelName, sets _length, replaces _menuItems with a fresh array and fills chosen slots
    ''' through builder calls on _sub. Layout calls on _sub (SetOffsets, SetMargins, SavePage,
    ''' RestorePage, BeginRow, EndRow and the like) are mixed in between those builder calls. _value
    ''' is only read and never assigned. There is no Case Else. A value that no Case lists returns
    ''' with _labelName, _length, _menuItems and _sub exactly as the caller passed them, and so does
    ''' a value that lands in the empty Case further down. Slots that a case never assigns stay
    ''' Nothing.
    ''' </summary>
    Public Sub BuildPanel(ByRef _value As Integer, ByRef _labelName As String, ByRef _length As Integer, ByRef _menuItems() As String, ByRef _sub As PanelLayoutHelper.PanelState)

        ' These are scratch strings for building joined captions. Each case assigns every one it
        ' reads before reading it, so no text carries over from one join to the next.
        Dim _buttonString As String
        Dim _text1 As String
        Dim _text2 As String
        Dim _text3 As String
        Dim _text4 As String

        ' The Case expressions are method calls, not constants. At run time each one calls
        ' ConstantHashValue, and they are tested from top to bottom until one matches. Only the
        ' first matching Case runs. If two expressions ever yield the same number, the later block
        ' can never be reached. The screen numbers are the values that come back from the lookup,
        ' not the literal arguments.
        Select Case _value
            ' This is the first of eight screens numbered ConstantHashValue(340) through
            ' ConstantHashValue(340) + 7. All eight share one skeleton: an input area, a label
            ' block with a sub panel, titles in two groups, a LayoutPanelB pass, footers in two
            ' groups, and footer buttons in two groups.
            Case ConstantTable2.ConstantHashValue(340)
                ' Every non-empty case sets _labelName first. Only the ConstantHashValue(135)
                ' screen uses a different string id here.
                _labelName = StringTable.GetString(3339497)
                ' _length is used as the upper index of the array, not as a count. In VB, ReDim
                ' a(n) makes n + 1 slots numbered 0 to n. For example, a _length of 10 gives slots
                ' 0 through 10, eleven in all. The caller receives this same value, so its loops
                ' have to run to _length inclusive.
                _length = ConstantTable2.ConstantHashValue(667)
                ' ReDim without Preserve throws away whatever array the caller passed in. Every
                ' slot starts as Nothing, so no item from an earlier screen can survive into this
                ' one. Every index used below must resolve to a value from 0 through _length; any
                ' other value makes the assignment throw IndexOutOfRangeException.
                ReDim _menuItems(_length)
                ' In every case the setup call comes right after ReDim, before any item is built.
                ' Screens ConstantHashValue(340) + 5, + 6 and ConstantHashValue(135) call InitPage
                ' here instead, which takes one extra argument.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(160), True)
                ' The header pieces are looked up again on every call. This method keeps no copy
                ' of them between calls, so each build of this screen uses whatever
                ' StringTable.GetString returns at that moment, and a change to the table shows up
                ' the next time the screen is built.
                _text1 = StringTable.GetString(3369583)
                _text2 = StringTable.GetString(3369556)
                ' String id 3339568 is the last header piece on screens + 0 to + 3. It is the
                ' third of three pieces here and the second of two on screens + 1 to + 3. From
                ' screen + 4 on, the last piece is 3367597 instead.
                _text3 = StringTable.GetString(3339568)
                ' This joins the pieces with the separator string id 3339551, which is the same
                ' separator used for every join in this method. Three pieces give two separators:
                ' _text1, separator, _text2, separator, _text3.
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                ' BuildHeaderText is evaluated as an argument, so it runs on _sub before
                ' FormatCellWithValue does. The arguments passed to FormatCellWithValue differ
                ' between screens, so copy them per case and not from the block above.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5178), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(338))
                ' The two status texts are identical in all eight ConstantHashValue(340) screens
                ' and always go to slots ConstantHashValue(147) and ConstantHashValue(110). The
                ' ConstantHashValue(135) screen puts them in other slots, and the later screens do
                ' not build them at all.
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Only the string id and the third argument differ from the status text above:
                ' ConstantHashValue(68) here against ConstantHashValue(161) there. The other three
                ' arguments, ConstantHashValue(155), ConstantHashValue(0) and
                ' ConstantHashValue(1), are the same in both calls.
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Screens + 0 to + 2, + 6 and + 7 put the 3348536 text in slot
                ' ConstantHashValue(22) and the 3339760 text in slot ConstantHashValue(23).
                ' Screens + 3, + 4 and + 5 put the 3339760 text in slot ConstantHashValue(22)
                ' instead. Screen + 5 moves the 3348536 text to slot ConstantHashValue(107).
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3348536))
                ' This button comes right after the 3348536 text, and the two travel together.
                ' Screens + 3 and + 4 leave out both. Screens + 5 and + 6 build the button in slot
                ' ConstantHashValue(82), and screen + 7 builds it in slot ConstantHashValue(6).
                ' Its ConstantHashValue(213) first and ConstantHashValue(338) last arguments
                ' differ from the ConstantHashValue(1) and ConstantHashValue(264) that the two
                ' list buttons further down pass.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3369639), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(338))
                ' No other item in this method reads slot ConstantHashValue(23). String id 3339760
                ' shows up again as the second string of a BuildButtonBasic footer button on
                ' screen ConstantHashValue(135) + 1.
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                ' The 3329808 text comes before the two original range buttons on every non-empty
                ' screen. From screen ConstantHashValue(135) on it sits in slot
                ' ConstantHashValue(272) instead of ConstantHashValue(9), because those screens
                ' use slot ConstantHashValue(9) for other items or leave it empty.
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                ' String id 3329797 is this range button's label. The first title, the first
                ' footer and one footer button reuse the same id, so one string table entry drives
                ' all four.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' String id 3329896 is shared the same way with the second title, the second
                ' footer and another footer button.
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                ' Like the 3329808 text, this 3329882 text moves to slot ConstantHashValue(273) on
                ' every screen from ConstantHashValue(135) on. On the ConstantHashValue(340)
                ' screens it is always the item right before the four-piece list join.
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                ' The four pieces of the first list are the same ids on all eight
                ' ConstantHashValue(340) screens, and so is the prefix. The joined string passed
                ' to slot ConstantHashValue(735) is therefore the same on all of them. A change to
                ' any piece has to be repeated in each of the eight cases to keep them alike.
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                ' _buttonString is reassigned here after the header cell has already been built
                ' from its first value. Reassigning the variable changes only what later joins and
                ' calls read. The header call above has already returned.
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                ' String id 3353210 is prepended once to the whole joined list, not once per
                ' piece. With four pieces the result is: prefix, a, separator, b, separator, c,
                ' separator, d.
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                ' These three range buttons pass the same first, second-text, fourth and fifth
                ' arguments. Only the label id and the last argument differ.
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' This button passes ConstantHashValue(644) first and ConstantHashValue(645)
                ' fourth, not the ConstantHashValue(458) and ConstantHashValue(330) that the three
                ' buttons above share. It also takes its own second text 3358375, so it shares
                ' none of their settings except the builder method.
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' This button goes back to the ConstantHashValue(330) fourth argument and the
                ' 3358325 second text of the first three buttons, but it passes
                ' ConstantHashValue(88) first. That makes it the fourth item in this list to carry
                ' the 3358325 second text.
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Six range buttons sit between the two list buttons in all: three sharing
                ' ConstantHashValue(458) and ConstantHashValue(330), then the
                ' ConstantHashValue(644), ConstantHashValue(88) and ConstantHashValue(648)
                ' buttons. Each writes to its own fixed slot, so their order here decides only the
                ' order in which _sub sees them.
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' The second list joins three pieces, so it carries two separators where the first
                ' list carried three. For pieces a, b and c with separator s and prefix P, the
                ' text passed below is P a s b s c. The piece ids are the same on every
                ' ConstantHashValue(340) screen.
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                ' This uses the same prefix string id 3353210 as the list above, but with a
                ' three-piece list.
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                ' This passes the same first four arguments as the item at slot
                ' ConstantHashValue(145). Only the last argument and the slot differ.
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' This passes the same first four arguments as the item at slot
                ' ConstantHashValue(691). Only the last argument and the slot differ.
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' FormatRaw is used here where most single texts use FormatPlain. Screens + 0 to +
                ' 3 build this 3358536 text in slot ConstantHashValue(10). Screens + 4 to + 7
                ' leave it out and build a FormatRaw text for string id 3374116 in slot
                ' ConstantHashValue(37) instead, and from then on slot ConstantHashValue(10) holds
                ' a range button.
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.FormatRaw(StringTable.GetString(3358536))
                ' Label ids 3368816 and 3368875 for the buttons at slots ConstantHashValue(24) and
                ' ConstantHashValue(25) appear only on this screen. Screens + 1 to + 3 pass
                ' 3358634 and 3358595, and every other argument stays the same.
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3368816), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(2360), ConstantTable2.ConstantHashValue(1821))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(248), StringTable.GetString(3368875), StringTable.GetString(3358680), ConstantTable2.ConstantHashValue(2361), ConstantTable2.ConstantHashValue(1823))
                ' From screen ConstantHashValue(135) on, this 3358656 text sits in slot
                ' ConstantHashValue(282) instead of ConstantHashValue(19). Every non-empty screen
                ' builds it once.
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                ' BuildToolButtonBasic takes one looked-up value. ConstantHashValue(7) here is
                ' also the first argument of every footer button at the end of this screen.
                ' Screens ConstantHashValue(135) + 4, ConstantHashValue(1537) and
                ' ConstantHashValue(2352) build the tool button elsewhere, and
                ' ConstantHashValue(57) uses slot ConstantHashValue(117) with
                ' ConstantHashValue(8).
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' Screens + 0 to + 3 use slot ConstantHashValue(6) for a range button, and screens
                ' + 4 to + 6 leave it empty. Screen + 7 and every later screen build a button
                ' there near the top: a full button on most, and a typed button on
                ' ConstantHashValue(135) + 4, ConstantHashValue(1537) and ConstantHashValue(2352).
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3366953), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(185), ConstantTable2.ConstantHashValue(1819))
                ' Only screens + 0 to + 3 build this spacer. Its argument ConstantHashValue(15) is
                ' also the second argument of most MakeTitle and MakeFooter calls. The slot index
                ' ConstantHashValue(1000) has to come back at or below _length, or the assignment
                ' throws.
                _menuItems(ConstantTable2.ConstantHashValue(1000)) = _sub.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                ' This plain label is the last item before the label block's SetOffsets call.
                ' Screens + 0 to + 3 build it, and screens + 4 to + 7 drop it together with the
                ' spacer above, so on those screens the range items run straight into SetOffsets.
                _menuItems(ConstantTable2.ConstantHashValue(338)) = _sub.BuildLabelPlain(StringTable.GetString(3356948))
                ' The next SetOffsets call comes only after LayoutPanelB, so every item from here
                ' to that call is built under these offsets.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' Every non-empty screen builds the 3357146 text first after the label block's
                ' SetOffsets call. From ConstantHashValue(135) on it goes to slot
                ' ConstantHashValue(304), because those screens already put the 3419392 text in
                ' slot ConstantHashValue(21) near the top and a second write would replace it.
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                ' This call is the same on every non-empty screen in this method, down to the
                ' string id, both looked-up arguments and the slot. An edit here has to be copied
                ' into every case to keep the screens alike.
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The argument must name the same slot that BuildSubPanel fills two lines down.
                ' Every case in this method keeps the two equal. Cases ConstantHashValue(57) and
                ' ConstantHashValue(56) use ConstantHashValue(16) for both.
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' Every BeginRow in this method is closed by an EndRow a few lines later, with
                ' only item builders between them. A new row item has to go inside an existing
                ' pair or get a pair of its own.
                _sub.BeginRow()
                ' This is the only item inside this BeginRow and EndRow pair. BuildSubPanel takes
                ' no arguments, so what it builds depends only on the state _sub has reached after
                ' the label items above.
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                ' Labels A and C, the default text, label B and heading C are built as a run of
                ' five calls with no arguments. Each one takes what it needs from _sub, so the
                ' order of the run decides which state each one sees.
                _menuItems(ConstantTable2.ConstantHashValue(238)) = _sub.BuildLabelA()
                ' The slot index here is the same lookup as this screen's Case value,
                ' ConstantHashValue(340). Here it is used only as an array index, and it has to
                ' resolve to a value no greater than _length.
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                ' This index equals _length, so this item fills the top slot of the array. If
                ' _length is changed, this index has to change with it or the assignment goes out
                ' of range.
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                ' Heading C is the last item before SavePage opens the title sequence. So it is
                ' built under the label block's offsets and is not part of either title group.
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                ' This starts a fixed sequence. SavePage records the current point, and the first
                ' group of titles is built under the new margins. BackupPage then records where
                ' that group ended. RestorePage goes back to the SavePage point, and LayoutColumns
                ' places the second group beside the first. Finally RestoreBackup returns to the
                ' end of the first group. Changing the order of these calls changes where both
                ' groups land.
                _sub.SavePage()
                ' No other SetMargins call comes between here and the footer block. So both title
                ' groups are built while these margins are the last ones passed to _sub.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(206))
                ' All the MakeTitle calls pass the same arguments except the string id, the second
                ' argument and the slot.
                _menuItems(ConstantTable2.ConstantHashValue(45)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The fourth argument is what sets a title apart from a footer. Every MakeTitle
                ' here passes ConstantHashValue(211) in that position, every MakeFooter passes
                ' ConstantHashValue(219), and the other arguments follow the same pattern.
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Only this title passes ConstantHashValue(1) as its second argument; its
                ' neighbours pass ConstantHashValue(15). The footer built from the same string
                ' later passes ConstantHashValue(15).
                _menuItems(ConstantTable2.ConstantHashValue(94)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The backup is taken after the four-title group and before RestorePage, so the
                ' point it records is the end of the first group.
                _sub.BackupPage(True)
                ' This returns to the point saved at SavePage above, so the second group starts
                ' level with the first and not below it.
                _sub.RestorePage()
                ' The second group is built under these LayoutColumns arguments. The footer block
                ' further down passes the same three values.
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                ' On this screen the second group holds only these two titles. Screens + 1 to + 3
                ' put a third title, for string id 3343214, between them.
                _menuItems(ConstantTable2.ConstantHashValue(32)) = _sub.MakeTitle(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(33)) = _sub.MakeTitle(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This goes back to the point recorded by BackupPage, so the item below continues
                ' after the first, four-title group, not after the shorter second group.
                _sub.RestoreBackup(True)
                ' This text and the button below are the only two items between RestoreBackup and
                ' the StyleMetrics setup. From screen ConstantHashValue(135) on, the same 3343256
                ' text goes to slot ConstantHashValue(307) instead of ConstantHashValue(111).
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                ' This is the last item LayoutPanelB sees on this screen. The same call with the
                ' same six arguments appears on every ConstantHashValue(340) screen and on screens
                ' ConstantHashValue(135), ConstantHashValue(57) and ConstantHashValue(56). The
                ' remaining screens put BuildSpacedButtonSimple in this slot instead.
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' A new StyleMetrics is made for each case. Only the fields set below are
                ' assigned; every other field keeps the value New gives it. All cases that call
                ' LayoutPanelB set these same three values, and screens + 5 and + 6 also set the
                ' four padding fields.
                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' LayoutPanelB receives the array while only the slots above are filled. The
                ' heading, footers and buttons assigned below are still Nothing when it runs, so
                ' moving any of those assignments above this line changes what it is given. Its
                ' first argument differs on every screen, and its last argument is
                ' ConstantHashValue(218), ConstantHashValue(584) or ConstantHashValue(728)
                ' depending on the case.
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5179), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(218))

                ' This comes after LayoutPanelB, so the offsets set at the start of the label
                ' block still hold for everything up to that pass. The heading and footers below
                ' use these offsets instead.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                ' Heading E is the first item built under the new offsets. Every non-empty screen
                ' builds it in slot ConstantHashValue(64) right after a SetOffsets call, except
                ' screen ConstantHashValue(135), which builds an extra label section first.
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                ' The footers reuse the same Save, Backup, Restore, LayoutColumns and
                ' RestoreBackup sequence as the titles, with this screen's own margins.
                _sub.SavePage()
                ' The first footer margin is ConstantHashValue(98), against ConstantHashValue(252)
                ' for the titles. The second value, ConstantHashValue(206), is the same as the one
                ' the titles used.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                ' On this screen the footers reuse the title string ids in the same order, split
                ' the same way: four in the first group and two in the second.
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer slots mirror title slots by string id. ConstantHashValue(41) matches
                ' title slot ConstantHashValue(45), ConstantHashValue(220) matches
                ' ConstantHashValue(98), ConstantHashValue(209) matches ConstantHashValue(94), and
                ' ConstantHashValue(212) matches ConstantHashValue(65).
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                ' The second footer group mirrors the second title group. Slot
                ' ConstantHashValue(47) pairs with title slot ConstantHashValue(32), and slot
                ' ConstantHashValue(46), built next, pairs with title slot ConstantHashValue(33).
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(46)) = _sub.MakeFooter(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                ' The 3343348 text sits between the footers and the footer buttons on every
                ' non-empty screen, always in slot ConstantHashValue(121). Here it is built after
                ' RestoreBackup and before the second SavePage, so it belongs to neither footer
                ' group.
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                ' This second SavePage is the return point for the footer buttons. Five buttons go
                ' in the first group, then RestorePage and LayoutColumns start the other four from
                ' this same point.
                _sub.SavePage()
                ' Every button group in this method uses ConstantHashValue(309) as its second
                ' margin, and every second button group uses it as the last LayoutColumns
                ' argument. Title and footer groups use ConstantHashValue(206) in both places
                ' instead.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Every footer button here passes ConstantHashValue(7) first, a caption id second
                ' and a second string id last.
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3343297), StringTable.GetString(3349543))
                ' The last argument reuses the label id of the range button at slot
                ' ConstantHashValue(12) and of the first title and footer.
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                ' String id 3349612 is used only by footer buttons. On every
                ' ConstantHashValue(340) screen this button pairs it with caption 3349617 and sits
                ' in slot ConstantHashValue(58). Screen ConstantHashValue(135) builds the same
                ' pair in slot ConstantHashValue(115).
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                ' String id 3342983 is the third title and footer text on this screen. Here it is
                ' the last argument of the fifth button, which closes the first group before
                ' RestorePage.
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                ' There is no BackupPage or RestoreBackup pair around this group. Nothing is built
                ' after the second group of buttons on this screen.
                _sub.RestorePage()
                ' These LayoutColumns arguments differ from the ones used for the titles and
                ' footers, so the two button groups are spaced on their own terms.
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(309))
                ' The second group opens with the button for string id 3343103, the fourth title,
                ' and then moves on to 3343153. So the buttons whose last argument is a title id
                ' follow the title order across both groups.
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349581), StringTable.GetString(3343153))
                ' The last two buttons carry string ids 3350010 and 3350262 as their last
                ' arguments, and no title or footer on this screen uses those ids.
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349851), StringTable.GetString(3350010))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3350156), StringTable.GetString(3350262))

            ' This follows the screen above except in these places. The header pieces and cell
            ' arguments differ. The button at slot ConstantHashValue(2) uses other strings and a
            ' different last argument. The second range button uses a different second text. Extra
            ' range items are built in rows after slot ConstantHashValue(6). The third title moves
            ' to slot ConstantHashValue(20), and a title and footer for string id 3343214 are
            ' added to the second groups. LayoutPanelB gets ConstantHashValue(5177). The footer
            ' buttons are rearranged across the slots.
            Case ConstantTable2.ConstantHashValue(340) + 1
                _labelName = StringTable.GetString(3339497)
                ' All eight ConstantHashValue(340) screens use the same top index,
                ' ConstantHashValue(667). The arrays they return therefore all have the same
                ' bounds, and the same index values are valid on each of them.
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                ' The first argument differs from screen ConstantHashValue(340), which passes
                ' ConstantHashValue(476).
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), True)
                _text1 = StringTable.GetString(3350297)
                _text2 = StringTable.GetString(3339568)
                ' Two pieces give one separator. For pieces a and b with separator s, the header
                ' text is a s b. _text3 and _text4 are not read on this screen.
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2
                ' Compared with the screen above, the first, second and last arguments all change:
                ' ConstantHashValue(0), ConstantHashValue(2359) and ConstantHashValue(137) here.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2359), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(137))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3348536))
                ' Compared with screen ConstantHashValue(340), both string ids change, to 3346677
                ' and 3348491, and the last argument becomes ConstantHashValue(238). Screen + 2
                ' keeps 3348491 and ConstantHashValue(238) and changes only the caption, to
                ' 3348511.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3346677), StringTable.GetString(3348491), ConstantTable2.ConstantHashValue(238))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The second text 3349385 is used here, on screen + 2, and on screens
                ' ConstantHashValue(57) and ConstantHashValue(56). Screen ConstantHashValue(340)
                ' and screens + 3 to + 7 pass 3329903.
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3349385), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                ' From here through the second list button, every call matches screen
                ' ConstantHashValue(340) argument for argument on all eight ConstantHashValue(340)
                ' screens. Keeping the screens alike therefore means editing all eight copies.
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.FormatRaw(StringTable.GetString(3358536))
                ' Label ids 3358634 and 3358595 are used on screens + 1 to + 3. Screen
                ' ConstantHashValue(340) passes 3368816 and 3368875 in these two calls, and the
                ' first, third, fourth and fifth arguments are the same.
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3358634), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(2360), ConstantTable2.ConstantHashValue(1821))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(248), StringTable.GetString(3358595), StringTable.GetString(3358680), ConstantTable2.ConstantHashValue(2361), ConstantTable2.ConstantHashValue(1823))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' This button keeps the first argument ConstantHashValue(149) of the slot
                ' ConstantHashValue(6) button on screen ConstantHashValue(340). It changes the
                ' label to 3356732, the second text to 3347408 and the two ranges to
                ' ConstantHashValue(2362) and ConstantHashValue(2377).
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3356732), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(2362), ConstantTable2.ConstantHashValue(2377))
                ' Each of the two rows below holds one range button, built right after the item it
                ' follows. Each reads the layout state left by that item.
                _sub.BeginRow()
                ' This shares its first two arguments with the item at slot ConstantHashValue(6)
                ' just above; only the ranges and the slot differ.
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3356732), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(2364), ConstantTable2.ConstantHashValue(2378))
                _sub.EndRow()
                ' This item and the row item after it share label 3347410. They differ in first
                ' argument, ConstantHashValue(767) here against ConstantHashValue(768) in the row,
                ' in second text, and in both range arguments.
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(767), StringTable.GetString(3347410), StringTable.GetString(3348281), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(2381))
                _sub.BeginRow()
                ' The four range items on this screen end with ConstantHashValue(2377),
                ' ConstantHashValue(2378), ConstantHashValue(2381) and ConstantHashValue(2382).
                ' Screen + 2 fills the same four slots, ConstantHashValue(6),
                ' ConstantHashValue(120), ConstantHashValue(4) and ConstantHashValue(113), with
                ' other arguments.
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(768), StringTable.GetString(3347410), StringTable.GetString(3370151), ConstantTable2.ConstantHashValue(2370), ConstantTable2.ConstantHashValue(2382))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(1000)) = _sub.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                _menuItems(ConstantTable2.ConstantHashValue(338)) = _sub.BuildLabelPlain(StringTable.GetString(3356948))
                ' From this SetOffsets call to heading C, every ConstantHashValue(340) screen
                ' builds the same items with the same arguments, except the slot that label A goes
                ' to.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(238)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                ' Screens + 1 to + 3 keep the title margins ConstantHashValue(252) of screen
                ' ConstantHashValue(340). Screens + 4 to + 6 switch to ConstantHashValue(203), and
                ' screen + 7 to ConstantHashValue(98).
                _sub.SetMargins(ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(45)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' On this screen the third title goes to slot ConstantHashValue(20) instead of
                ' ConstantHashValue(94). Slot ConstantHashValue(94) receives the new title for
                ' string id 3343214 in the second group.
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(32)) = _sub.MakeTitle(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This is the title added on this screen. A footer for the same string id follows
                ' at slot ConstantHashValue(524).
                _menuItems(ConstantTable2.ConstantHashValue(94)) = _sub.MakeTitle(StringTable.GetString(3343214), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' With the 3343214 title added, the second group has three titles and the first
                ' still has four. RestoreBackup below still returns to the point BackupPage
                ' recorded after the four-title group.
                _menuItems(ConstantTable2.ConstantHashValue(33)) = _sub.MakeTitle(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                ' Each case that uses a StyleMetrics declares its own _setting inside its Case
                ' block. VB limits a Dim inside a Case block to that block, so the next case can
                ' declare the same name again.
                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' This is the only change to the LayoutPanelB call on this screen:
                ' ConstantHashValue(5177) replaces ConstantHashValue(5179).
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5177), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(218))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This footer pairs with the title for string id 3343214 added above, keeping the
                ' footer groups split as three and four.
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3343214), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(46)) = _sub.MakeFooter(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                ' The button SavePage, the margins (ConstantHashValue(141) and
                ' ConstantHashValue(309)) and the later LayoutColumns arguments match screen
                ' ConstantHashValue(340). Only the slots and the number of buttons in each group
                ' change.
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' The buttons reuse the string ids of the screen above but sit in different slots.
                ' Slot ConstantHashValue(51) now holds the button for string id 3343214.
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3343297), StringTable.GetString(3349543))
                ' Slot ConstantHashValue(60) holds the 3329797 button on screens + 1 to + 3.
                ' Screen ConstantHashValue(340) keeps this button in slot ConstantHashValue(51),
                ' and screens + 4 to + 7 keep it in slot ConstantHashValue(11).
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                ' Slot ConstantHashValue(116) takes the 3342983 button here. On screen
                ' ConstantHashValue(340) this button sits in slot ConstantHashValue(60).
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                ' RestorePage now comes after five buttons, and five more follow it. Screen
                ' ConstantHashValue(340) built five before and four after.
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                ' Slot ConstantHashValue(55) now holds the 3343153 button, and the 3350010 and
                ' 3350262 buttons move to slots ConstantHashValue(115) and ConstantHashValue(54).
                ' On screen ConstantHashValue(340) those three slots held them in a different
                ' order.
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349581), StringTable.GetString(3343153))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3369367), StringTable.GetString(3343214))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349851), StringTable.GetString(3350010))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3350156), StringTable.GetString(3350262))

            ' This follows screen + 1 except in these places. The button at slot
            ' ConstantHashValue(2) uses a different caption id. The four row range items pass
            ' other arguments. The second title group goes to slots ConstantHashValue(454),
            ' ConstantHashValue(2049) and ConstantHashValue(806). LayoutPanelB gets
            ' ConstantHashValue(5176). The button at slot ConstantHashValue(51) uses caption id
            ' 3346587.
            Case ConstantTable2.ConstantHashValue(340) + 2
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                ' Screens + 1 to + 3 all pass ConstantHashValue(507) first. Screen + 4 moves to
                ' ConstantHashValue(1966), which screens + 5 to + 7 keep.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), True)
                ' The header here is the same two-piece join with the same cell arguments as on
                ' screen + 1. Screen + 3 changes only _text1, to 3339459, and keeps the cell
                ' arguments ConstantHashValue(0), ConstantHashValue(2359) and
                ' ConstantHashValue(137).
                _text1 = StringTable.GetString(3350297)
                _text2 = StringTable.GetString(3339568)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2359), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(137))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3348536))
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3348511), StringTable.GetString(3348491), ConstantTable2.ConstantHashValue(238))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3349385), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.FormatRaw(StringTable.GetString(3358536))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3358634), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(2360), ConstantTable2.ConstantHashValue(1821))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(248), StringTable.GetString(3358595), StringTable.GetString(3358680), ConstantTable2.ConstantHashValue(2361), ConstantTable2.ConstantHashValue(1823))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' The two row blocks on this screen alternate first arguments between
                ' ConstantHashValue(768) and ConstantHashValue(767). Screen + 1 uses
                ' ConstantHashValue(149) for the first pair.
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(768), StringTable.GetString(3356732), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(2362), ConstantTable2.ConstantHashValue(2366))
                _sub.BeginRow()
                ' Both items of this first pair use label 3356732. Inside the row the second text
                ' is 3348005, where the item before the row uses 3358607.
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(767), StringTable.GetString(3356732), StringTable.GetString(3348005), ConstantTable2.ConstantHashValue(2364), ConstantTable2.ConstantHashValue(2367))
                _sub.EndRow()
                ' Label 3347981 is used by both items of the second pair on this screen. Screen +
                ' 1 uses 3347410 for this pair.
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(768), StringTable.GetString(3347981), StringTable.GetString(3348061), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(2372))
                _sub.BeginRow()
                ' This row item reuses second text 3348281, which screen + 1 gives to the slot
                ' ConstantHashValue(4) item before its second row.
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(767), StringTable.GetString(3347981), StringTable.GetString(3348281), ConstantTable2.ConstantHashValue(2370), ConstantTable2.ConstantHashValue(2373))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(1000)) = _sub.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                _menuItems(ConstantTable2.ConstantHashValue(338)) = _sub.BuildLabelPlain(StringTable.GetString(3356948))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(238)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(45)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                ' These three slots hold the second title group only on screens + 2 and + 3.
                ' Screen + 1 uses ConstantHashValue(32), ConstantHashValue(94) and
                ' ConstantHashValue(33) for this group.
                _menuItems(ConstantTable2.ConstantHashValue(454)) = _sub.MakeTitle(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(2049) holds the 3343214 title that screen + 1 puts in
                ' slot ConstantHashValue(94). Its footer still goes to slot ConstantHashValue(524)
                ' further down.
                _menuItems(ConstantTable2.ConstantHashValue(2049)) = _sub.MakeTitle(StringTable.GetString(3343214), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The 3343273 title moves from slot ConstantHashValue(33) to slot
                ' ConstantHashValue(806), while its footer keeps slot ConstantHashValue(46). So
                ' title and footer slots no longer mirror each other for this id.
                _menuItems(ConstantTable2.ConstantHashValue(806)) = _sub.MakeTitle(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' The first argument is ConstantHashValue(5176) on this screen. All other
                ' arguments match screen + 1.
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5176), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(218))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3343214), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(46)) = _sub.MakeFooter(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3343297), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349581), StringTable.GetString(3343153))
                ' Only the caption id differs from the matching button on screen + 1.
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3346587), StringTable.GetString(3343214))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349851), StringTable.GetString(3350010))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3350156), StringTable.GetString(3350262))

            ' This follows screen + 2 except in these places. The header uses string id 3339459.
            ' The FormatPlain and button pair is not built, and slot ConstantHashValue(22) takes
            ' the text that slot ConstantHashValue(23) holds on the screens above. The second
            ' range button goes back to second text 3329903. Only two range items follow, at slots
            ' ConstantHashValue(6) and ConstantHashValue(4), with no rows. LayoutPanelB gets
            ' ConstantHashValue(5175) and ConstantHashValue(584). The button at slot
            ' ConstantHashValue(51) uses caption id 3349691.
            Case ConstantTable2.ConstantHashValue(340) + 3
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(160), True)
                ' Only this first piece differs from screen + 2. Screen + 4 keeps 3339459 as its
                ' first piece and changes the second piece to 3367597.
                _text1 = StringTable.GetString(3339459)
                _text2 = StringTable.GetString(3339568)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2359), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(137))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' On this screen slot ConstantHashValue(22) holds the 3339760 text directly, and
                ' slot ConstantHashValue(23) is never assigned, so it stays Nothing.
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3339760))
                ' Each item is written to a looked-up index, not appended. Leaving out the 3348536
                ' text and its button shifts nothing, and the range buttons below keep slots
                ' ConstantHashValue(12) and ConstantHashValue(7).
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.FormatRaw(StringTable.GetString(3358536))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3358634), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(2360), ConstantTable2.ConstantHashValue(1821))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(248), StringTable.GetString(3358595), StringTable.GetString(3358680), ConstantTable2.ConstantHashValue(2361), ConstantTable2.ConstantHashValue(1823))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' These two range items are built one after the other with no BeginRow and EndRow,
                ' unlike the row pairs on screens + 1 and + 2.
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3356732), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(2362), ConstantTable2.ConstantHashValue(3773))
                ' Label 3356976, second text 3356944 and the last argument ConstantHashValue(5174)
                ' are used only in this call.
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(767), StringTable.GetString(3356976), StringTable.GetString(3356944), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(5174))
                _menuItems(ConstantTable2.ConstantHashValue(1000)) = _sub.BuildSpacer(ConstantTable2.ConstantHashValue(15))
                _menuItems(ConstantTable2.ConstantHashValue(338)) = _sub.BuildLabelPlain(StringTable.GetString(3356948))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(238)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(45)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(454)) = _sub.MakeTitle(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(2049)) = _sub.MakeTitle(StringTable.GetString(3343214), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(806)) = _sub.MakeTitle(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' Both the first and last arguments differ from screen + 2. This is the only
                ' LayoutPanelB call in the method that ends with ConstantHashValue(584).
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5175), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(584))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3343153), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3343214), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(46)) = _sub.MakeFooter(StringTable.GetString(3343273), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3343297), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349581), StringTable.GetString(3343153))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349691), StringTable.GetString(3343214))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349851), StringTable.GetString(3350010))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3350156), StringTable.GetString(3350262))

            ' This screen changes the middle section. The first two range buttons move to slots
            ' ConstantHashValue(25) and ConstantHashValue(24). A new group of range items, full
            ' buttons and suffixed labels replaces the list used above. Label A goes to slot
            ' ConstantHashValue(105). The titles split four and three, the footers three and
            ' three, and the buttons eight and six.
            Case ConstantTable2.ConstantHashValue(340) + 4
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                ' This uses ConstantHashValue(1966), the same first argument the later InitPage
                ' calls on screens + 5 and + 6 pass.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(160), True)
                _text1 = StringTable.GetString(3339459)
                ' The header joins 3339459 and 3367597. Screen + 5 keeps both pieces, and screen +
                ' 6 changes only the first, to 3350297.
                _text2 = StringTable.GetString(3367597)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2
                ' The cell arguments change here to ConstantHashValue(0), ConstantHashValue(5180)
                ' and ConstantHashValue(85). Screens + 5 and + 6 repeat all three, and screen + 7
                ' changes the first two.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5180), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' As on screen + 3, the 3339760 text takes slot ConstantHashValue(22), with no
                ' 3348536 text or button before it.
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                ' The same range button as slot ConstantHashValue(12) on screens + 0 to + 3,
                ' placed in slot ConstantHashValue(25) from this screen on.
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The second original range button now takes slot ConstantHashValue(24). That
                ' leaves slots ConstantHashValue(12) and ConstantHashValue(7) free for new range
                ' items further down, so a slot does not always hold the same kind of item from
                ' screen to screen.
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' String ids 3374116 and 3374332 head this group and the one at slot
                ' ConstantHashValue(20). Screens + 5 to + 7 repeat both unchanged.
                _menuItems(ConstantTable2.ConstantHashValue(37)) = _sub.FormatRaw(StringTable.GetString(3374116))
                ' This range item reuses slot ConstantHashValue(4), which screens + 1 to + 3 gave
                ' to the range item before their second row. It passes ConstantHashValue(83) first
                ' and ranges ConstantHashValue(5181) and ConstantHashValue(5182).
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(83), StringTable.GetString(3374088), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5181), ConstantTable2.ConstantHashValue(5182))
                ' Among the ConstantHashValue(340) screens, slot ConstantHashValue(17) is first
                ' used here. Screens + 5 to + 7 build it with exactly these arguments.
                _menuItems(ConstantTable2.ConstantHashValue(17)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(843), StringTable.GetString(3374253), StringTable.GetString(3374328), ConstantTable2.ConstantHashValue(5183), ConstantTable2.ConstantHashValue(2776))
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.FormatRaw(StringTable.GetString(3374332))
                ' Slot ConstantHashValue(7) takes a new range item with first argument
                ' ConstantHashValue(687). Screen ConstantHashValue(135) passes the same first
                ' argument, second text 3347408 and fourth argument ConstantHashValue(474) for its
                ' slot ConstantHashValue(7) item, with another label and last argument.
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(687), StringTable.GetString(3374325), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2084))
                ' This full button passes ConstantHashValue(7) first and ConstantHashValue(149)
                ' last. Screen ConstantHashValue(135) also builds a full button in slot
                ' ConstantHashValue(15), but with other string ids and ConstantHashValue(338)
                ' last.
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3374284), StringTable.GetString(3374388), ConstantTable2.ConstantHashValue(149))
                ' This item's label, string id 3373056, is also the last argument of the footer
                ' button in slot ConstantHashValue(116) on this screen.
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(505), StringTable.GetString(3373056), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2088))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' The label above the row; the two suffixed labels below are laid out inside the
                ' row that follows it.
                _menuItems(ConstantTable2.ConstantHashValue(40)) = _sub.BuildLabelPlain(StringTable.GetString(3373141))
                _sub.BeginRow()
                ' The last argument is read from _sub at this call, so it is the right edge of the
                ' cursor as left by the label above. For example, a CursorLeft of 10 and a
                ' CursorWidth of 100 give 110.
                _menuItems(ConstantTable2.ConstantHashValue(36)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373195), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1815), StringTable.GetString(3373495), _sub.CursorLeft + _sub.CursorWidth)
                ' This reads CursorLeft and CursorWidth again, after the first suffixed label has
                ' been built, and adds ConstantHashValue(338). With the example figures above and
                ' no cursor change between the two calls, the result would be 110 +
                ' ConstantHashValue(338).
                _menuItems(ConstantTable2.ConstantHashValue(34)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373466), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2099), StringTable.GetString(3373671), _sub.CursorLeft + _sub.CursorWidth + ConstantTable2.ConstantHashValue(338))
                _sub.EndRow()
                ' From this screen on, slot ConstantHashValue(2) holds a range button. Screens + 0
                ' to + 2 use it for the full button near the top, and screen + 3 leaves it empty.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3373654), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5185))
                ' Slot ConstantHashValue(10), the FormatRaw text slot of screens + 0 to + 3, holds
                ' a range button from here on.
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3373742), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5186), ConstantTable2.ConstantHashValue(1810))
                _sub.BeginRow()
                ' This is the only row item on this screen. Screen + 5 replaces it with a row of
                ' three, and screen + 7 keeps one row item with other arguments.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(76), StringTable.GetString(3360388), StringTable.GetString(3366141), ConstantTable2.ConstantHashValue(3210), ConstantTable2.ConstantHashValue(5187))
                _sub.EndRow()
                ' Slot ConstantHashValue(329) is built outside any row, right before the label
                ' block's SetOffsets call. Screens + 5 and + 6 build it too, and screen + 7 does
                ' not.
                _menuItems(ConstantTable2.ConstantHashValue(329)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(158), StringTable.GetString(3366128), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(5188), ConstantTable2.ConstantHashValue(1812))
                ' From screen + 4 on there is no spacer or plain label before this SetOffsets
                ' call, so the label block follows the last range item directly.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                ' Label A goes to slot ConstantHashValue(105) on screens + 4 to + 6. The other 340
                ' screens use ConstantHashValue(238).
                _menuItems(ConstantTable2.ConstantHashValue(105)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                ' These margins differ from the ConstantHashValue(252) used on screens + 0 to + 3,
                ' so the titles on screens + 4 to + 6 start from a different point.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
                ' The 3329797 title moves to slot ConstantHashValue(65), which screens + 0 to + 3
                ' gave to the 3343103 title. Every screen from here on puts its first title in
                ' slot ConstantHashValue(65).
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The third title keeps its ConstantHashValue(1) second argument but moves to slot
                ' ConstantHashValue(33), the slot of the last second-group title on screens + 0
                ' and + 1.
                _menuItems(ConstantTable2.ConstantHashValue(33)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(113), a row item slot on screens + 1 and + 2, holds the
                ' fourth title here.
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                ' This second LayoutColumns argument, ConstantHashValue(149), is also used for the
                ' footers below. Screens + 0 to + 3 pass ConstantHashValue(816).
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                ' The three second-group titles use string ids 3366287, 3366478 and 3365245. None
                ' of them appears on screens + 0 to + 3.
                _menuItems(ConstantTable2.ConstantHashValue(94)) = _sub.MakeTitle(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(32)) = _sub.MakeTitle(StringTable.GetString(3365245), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' Screen + 4 passes ConstantHashValue(5189) first and ConstantHashValue(728) last.
                ' Screens + 5, + 6 and + 7 keep ConstantHashValue(728) as the last argument.
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5189), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(728))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                ' Both footer margins are ConstantHashValue(206) on screens + 4 to + 7, where
                ' screens + 0 to + 3 pass ConstantHashValue(98) first.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footers split three and three on this screen, while the titles above split
                ' four and three.
                _sub.BackupPage(True)
                _sub.RestorePage()
                ' The footer columns start from ConstantHashValue(160), where the titles on this
                ' screen start from ConstantHashValue(265).
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                ' The 3343103 footer keeps slot ConstantHashValue(212) but is now built in the
                ' second group, after RestorePage, not in the first.
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The second-group footers repeat the first two second-group title ids, 3366287
                ' and 3366478. No footer is built for title id 3365245.
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                ' Eight buttons are built before RestorePage and six after it. The LayoutColumns
                ' call below moves the second group by its own arguments.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
                ' The first button's caption is 3387951 on screens + 4 to + 7 and on
                ' ConstantHashValue(135). Screens + 0 to + 3 use 3343297 with the same second id,
                ' 3349543.
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3387951), StringTable.GetString(3349543))
                ' Slot ConstantHashValue(11) holds the 3329797 button on screens + 4 to + 7.
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                ' The 3342983 button goes to slot ConstantHashValue(261) on this screen only.
                ' Screens + 5 and + 6 use slot ConstantHashValue(262), and screen + 7 uses
                ' ConstantHashValue(233).
                _menuItems(ConstantTable2.ConstantHashValue(261)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                ' The last two buttons of the first group carry the pairs 3388056 with 3388047 and
                ' 3388145 with 3373056. Screens + 5 to + 7 repeat both pairs in slots
                ' ConstantHashValue(60) and ConstantHashValue(116).
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388056), StringTable.GetString(3388047))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388145), StringTable.GetString(3373056))
                _sub.RestorePage()
                ' The middle argument differs between screens + 4, + 5 and + 6:
                ' ConstantHashValue(199), ConstantHashValue(309) and ConstantHashValue(303).
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(309))
                ' Every button in this second group passes a last string id that no title or
                ' footer on this screen uses.
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388216), StringTable.GetString(3388214))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388234), StringTable.GetString(3388344))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388328), StringTable.GetString(3388395))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388352), StringTable.GetString(3381626))
                _menuItems(ConstantTable2.ConstantHashValue(236)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3381630), StringTable.GetString(3381615))
                ' Slots ConstantHashValue(236) and ConstantHashValue(233) hold buttons only on
                ' screens + 4 to + 7. Screen + 7 puts the 3342983 button in slot
                ' ConstantHashValue(233) instead.
                _menuItems(ConstantTable2.ConstantHashValue(233)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3382107), StringTable.GetString(3382168))

            ' This follows screen + 4 except in these places. InitPage replaces SetPageVisibility.
            ' A FormatPlain and button pair is added at slots ConstantHashValue(107) and
            ' ConstantHashValue(82). The suffixed labels use other ids. Three extra range items
            ' are built in each of the two rows. The StyleMetrics also sets the padding fields,
            ' and LayoutPanelB gets ConstantHashValue(5192). The fifth button moves to slot
            ' ConstantHashValue(262), and a new last button takes slot ConstantHashValue(261).
            Case ConstantTable2.ConstantHashValue(340) + 5
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                ' InitPage takes one more argument than SetPageVisibility. Apart from the Case
                ' offsets, the literal -1 here and on screen + 6 is the only number in this method
                ' not looked up through ConstantHashValue. Screen ConstantHashValue(135) passes
                ' ConstantHashValue(629) in the same position.
                _sub.InitPage(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(160), -1, True)
                _text1 = StringTable.GetString(3339459)
                _text2 = StringTable.GetString(3367597)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5180), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The 3348536 text comes back in slot ConstantHashValue(107), not slot
                ' ConstantHashValue(22). Slot ConstantHashValue(22) keeps the 3339760 text, as on
                ' screen + 4.
                _menuItems(ConstantTable2.ConstantHashValue(107)) = _sub.FormatPlain(StringTable.GetString(3348536))
                ' Like the slot ConstantHashValue(2) button of screens + 0 to + 2, this button
                ' passes ConstantHashValue(213) first, but it passes ConstantHashValue(191) last.
                ' Screen + 6 keeps the second id 3402785 and ConstantHashValue(191) and changes
                ' only the caption.
                _menuItems(ConstantTable2.ConstantHashValue(82)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3402805), StringTable.GetString(3402785), ConstantTable2.ConstantHashValue(191))
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                _menuItems(ConstantTable2.ConstantHashValue(37)) = _sub.FormatRaw(StringTable.GetString(3374116))
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(83), StringTable.GetString(3374088), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5181), ConstantTable2.ConstantHashValue(5182))
                _menuItems(ConstantTable2.ConstantHashValue(17)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(843), StringTable.GetString(3374253), StringTable.GetString(3374328), ConstantTable2.ConstantHashValue(5183), ConstantTable2.ConstantHashValue(2776))
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.FormatRaw(StringTable.GetString(3374332))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(687), StringTable.GetString(3374325), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2084))
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3374284), StringTable.GetString(3374388), ConstantTable2.ConstantHashValue(149))
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(505), StringTable.GetString(3373056), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2088))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                _menuItems(ConstantTable2.ConstantHashValue(40)) = _sub.BuildLabelPlain(StringTable.GetString(3373141))
                _sub.BeginRow()
                ' Only the third argument, ConstantHashValue(1807), and the suffix id 3380641
                ' differ from screen + 4. The last argument is still computed from CursorLeft plus
                ' CursorWidth when this call runs.
                _menuItems(ConstantTable2.ConstantHashValue(36)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373195), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1807), StringTable.GetString(3380641), _sub.CursorLeft + _sub.CursorWidth)
                ' The suffix id 3380857 replaces 3373671 from screen + 4. Screen + 6 repeats this
                ' call unchanged.
                _menuItems(ConstantTable2.ConstantHashValue(34)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373466), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2099), StringTable.GetString(3380857), _sub.CursorLeft + _sub.CursorWidth + ConstantTable2.ConstantHashValue(338))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3373654), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5185))
                ' Slot ConstantHashValue(10) and slot ConstantHashValue(141) in the row below
                ' share their first three arguments. Only the second text and the last argument
                ' differ.
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3373742), StringTable.GetString(3381217), ConstantTable2.ConstantHashValue(5186), ConstantTable2.ConstantHashValue(1647))
                ' Three range items share this row. Each is built after the previous one has run
                ' against _sub.
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(141)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3373742), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(5186), ConstantTable2.ConstantHashValue(1650))
                ' Slots ConstantHashValue(12) and ConstantHashValue(252) share label 3360388,
                ' first argument ConstantHashValue(149) and fourth argument
                ' ConstantHashValue(3210). They differ only in second text and last argument.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3360388), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(3210), ConstantTable2.ConstantHashValue(2133))
                ' Slot ConstantHashValue(252) holds a range item only on screens + 5 and + 6. On
                ' screens + 0 to + 3 the same lookup is passed as the first title margin.
                _menuItems(ConstantTable2.ConstantHashValue(252)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3360388), StringTable.GetString(3402916), ConstantTable2.ConstantHashValue(3210), ConstantTable2.ConstantHashValue(1633))
                _sub.EndRow()
                ' This item sits between the two rows and shares its label 3402891, second text
                ' and fourth argument with the first item of the next row. Only the last argument
                ' differs.
                _menuItems(ConstantTable2.ConstantHashValue(329)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3402891), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5190))
                ' Like the row above, this row holds three range items. All pass
                ' ConstantHashValue(149) first and ConstantHashValue(5184) fourth.
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(967)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3402891), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5191))
                _menuItems(ConstantTable2.ConstantHashValue(138)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3379654), StringTable.GetString(3348005), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(1802))
                ' Like the first row, this row ends with two items that share a label, here
                ' 3379654. They differ in second text, 3348005 against 3379860, and in last
                ' argument.
                _menuItems(ConstantTable2.ConstantHashValue(303)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3379654), StringTable.GetString(3379860), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(1805))
                _sub.EndRow()
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(105)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(33)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(94)) = _sub.MakeTitle(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(32)) = _sub.MakeTitle(StringTable.GetString(3365245), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                Dim _setting As New PanelLayoutHelper.StyleMetrics
                ' Screens + 5 and + 6 are the only ones that set the four padding fields. The
                ' other StyleMetrics in this method leave them at the values New gives them.
                _setting.Padding1 = ConstantTable2.ConstantHashValue(644)
                _setting.Padding2 = ConstantTable2.ConstantHashValue(203)
                _setting.Padding3 = ConstantTable2.ConstantHashValue(204)
                _setting.ExtraPadding = ConstantTable2.ConstantHashValue(821)
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' Screens + 5 and + 6 both pass ConstantHashValue(5192) first. No other two
                ' screens in this method share a LayoutPanelB first argument.
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5192), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(728))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3387951), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                ' This button uses slot ConstantHashValue(262) because slot ConstantHashValue(261)
                ' is taken by the new last button below.
                _menuItems(ConstantTable2.ConstantHashValue(262)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388056), StringTable.GetString(3388047))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388145), StringTable.GetString(3373056))
                _sub.RestorePage()
                ' On this screen the second button group uses ConstantHashValue(309) for both the
                ' middle and the last LayoutColumns argument.
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388216), StringTable.GetString(3388214))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388234), StringTable.GetString(3388344))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388328), StringTable.GetString(3388395))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388352), StringTable.GetString(3381626))
                _menuItems(ConstantTable2.ConstantHashValue(236)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3381630), StringTable.GetString(3381615))
                _menuItems(ConstantTable2.ConstantHashValue(233)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3382107), StringTable.GetString(3382168))
                ' This extra button exists only on screens + 5 and + 6, each with its own string
                ' ids.
                _menuItems(ConstantTable2.ConstantHashValue(261)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3402104), StringTable.GetString(3402128))

            ' This follows screen + 5 except in these places. The header starts with string id
            ' 3350297. The FormatPlain and button pair use slots ConstantHashValue(22) and
            ' ConstantHashValue(82), and the 3339760 text goes to slot ConstantHashValue(23). The
            ' first suffixed label passes ConstantHashValue(2092). The row items pass other
            ' strings and ranges. LayoutColumns for the buttons passes ConstantHashValue(303) as
            ' its middle argument. The last button uses string ids 3404244 and 3404230.
            Case ConstantTable2.ConstantHashValue(340) + 6
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                _sub.InitPage(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(160), -1, True)
                ' The first header piece 3350297 is the one screens + 1 and + 2 use. The second
                ' piece 3367597 is kept from screen + 5.
                _text1 = StringTable.GetString(3350297)
                _text2 = StringTable.GetString(3367597)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5180), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3348536))
                ' Only the caption id, 3407397, differs from the slot ConstantHashValue(82) button
                ' of screen + 5.
                _menuItems(ConstantTable2.ConstantHashValue(82)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3407397), StringTable.GetString(3402785), ConstantTable2.ConstantHashValue(191))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                _menuItems(ConstantTable2.ConstantHashValue(37)) = _sub.FormatRaw(StringTable.GetString(3374116))
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(83), StringTable.GetString(3374088), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5181), ConstantTable2.ConstantHashValue(5182))
                _menuItems(ConstantTable2.ConstantHashValue(17)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(843), StringTable.GetString(3374253), StringTable.GetString(3374328), ConstantTable2.ConstantHashValue(5183), ConstantTable2.ConstantHashValue(2776))
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.FormatRaw(StringTable.GetString(3374332))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(687), StringTable.GetString(3374325), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2084))
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3374284), StringTable.GetString(3374388), ConstantTable2.ConstantHashValue(149))
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(505), StringTable.GetString(3373056), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2088))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                _menuItems(ConstantTable2.ConstantHashValue(40)) = _sub.BuildLabelPlain(StringTable.GetString(3373141))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(36)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373195), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2092), StringTable.GetString(3380641), _sub.CursorLeft + _sub.CursorWidth)
                _menuItems(ConstantTable2.ConstantHashValue(34)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373466), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2099), StringTable.GetString(3380857), _sub.CursorLeft + _sub.CursorWidth + ConstantTable2.ConstantHashValue(338))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3373654), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5185))
                ' On this screen the slot ConstantHashValue(10) item and the slot
                ' ConstantHashValue(141) item share every argument except the last:
                ' ConstantHashValue(2101) against ConstantHashValue(2126). On screen + 5 their
                ' second texts differ as well.
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3373742), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5186), ConstantTable2.ConstantHashValue(2101))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(141)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3373742), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5186), ConstantTable2.ConstantHashValue(2126))
                ' The two range items in this row at slots ConstantHashValue(12) and
                ' ConstantHashValue(252) are built with the same arguments.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(76), StringTable.GetString(3360388), StringTable.GetString(3366141), ConstantTable2.ConstantHashValue(5193), ConstantTable2.ConstantHashValue(5194))
                _menuItems(ConstantTable2.ConstantHashValue(252)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(76), StringTable.GetString(3360388), StringTable.GetString(3366141), ConstantTable2.ConstantHashValue(5193), ConstantTable2.ConstantHashValue(5194))
                _sub.EndRow()
                ' The item between the rows and the first item of the second row share label
                ' 3407044, second text 3407116 and fourth argument ConstantHashValue(5184). Only
                ' the last argument differs.
                _menuItems(ConstantTable2.ConstantHashValue(329)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3407044), StringTable.GetString(3407116), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(2103))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(967)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3407044), StringTable.GetString(3407116), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(2129))
                ' The last two row items share label 3407168 and differ in second text and last
                ' argument. Screen + 5 follows the same pattern with other ids.
                _menuItems(ConstantTable2.ConstantHashValue(138)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3407168), StringTable.GetString(3407268), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5195))
                _menuItems(ConstantTable2.ConstantHashValue(303)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3407168), StringTable.GetString(3406118), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(2121))
                _sub.EndRow()
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(105)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(33)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(94)) = _sub.MakeTitle(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(32)) = _sub.MakeTitle(StringTable.GetString(3365245), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.Padding1 = ConstantTable2.ConstantHashValue(644)
                _setting.Padding2 = ConstantTable2.ConstantHashValue(203)
                _setting.Padding3 = ConstantTable2.ConstantHashValue(204)
                _setting.ExtraPadding = ConstantTable2.ConstantHashValue(821)
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5192), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(728))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3387951), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                _menuItems(ConstantTable2.ConstantHashValue(262)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388056), StringTable.GetString(3388047))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388145), StringTable.GetString(3373056))
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388216), StringTable.GetString(3388214))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388234), StringTable.GetString(3388344))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388328), StringTable.GetString(3388395))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388352), StringTable.GetString(3381626))
                _menuItems(ConstantTable2.ConstantHashValue(236)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3381630), StringTable.GetString(3381615))
                _menuItems(ConstantTable2.ConstantHashValue(233)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3382107), StringTable.GetString(3382168))
                ' The extra button of screens + 5 and + 6 keeps slot ConstantHashValue(261) here,
                ' and only its two string ids change.
                _menuItems(ConstantTable2.ConstantHashValue(261)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3404244), StringTable.GetString(3404230))

            ' This screen goes back to SetPageVisibility and a three-piece header. The full button
            ' moves to slot ConstantHashValue(6). Only one range item sits in a row. Label A
            ' returns to slot ConstantHashValue(238). The titles split four and four, and the
            ' footers split three and three. LayoutPanelB gets ConstantHashValue(5199) and a
            ' StyleMetrics without padding.
            Case ConstantTable2.ConstantHashValue(340) + 7
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(667)
                ReDim _menuItems(_length)
                ' This passes the same three values that screen + 4 passes to SetPageVisibility.
                ' Screens + 5 and + 6 pass the same first two to InitPage.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(160), True)
                _text1 = StringTable.GetString(3404290)
                ' There are three pieces again, as on screen ConstantHashValue(340), but with the
                ' ids 3404290, 3404418 and 3367597. For pieces a, b and c with separator s, the
                ' header is a s b s c.
                _text2 = StringTable.GetString(3404418)
                _text3 = StringTable.GetString(3367597)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                ' The header cell passes ConstantHashValue(1) as its first argument, like screen
                ' ConstantHashValue(340). Screens + 1 to + 6 pass ConstantHashValue(0).
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5196), _sub.BuildHeaderText(_buttonString, ""), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' The 3348536 text stays in slot ConstantHashValue(22), and the 3339760 text
                ' follows in slot ConstantHashValue(23), as on screen + 6.
                _menuItems(ConstantTable2.ConstantHashValue(22)) = _sub.FormatPlain(StringTable.GetString(3348536))
                ' The button after the 3348536 text goes to slot ConstantHashValue(6) here and
                ' passes ConstantHashValue(1) first. Screens + 5 and + 6 use slot
                ' ConstantHashValue(82) and ConstantHashValue(213) for it. The second id 3369777
                ' is the one the slot ConstantHashValue(2) button on screen ConstantHashValue(340)
                ' also passes.
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3391495), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(137))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _text1 = StringTable.GetString(3329862)
                _text2 = StringTable.GetString(3352862)
                _text3 = StringTable.GetString(3352949)
                _text4 = StringTable.GetString(3353083)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3 & StringTable.GetString(3339551) & _text4
                _menuItems(ConstantTable2.ConstantHashValue(735)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3353042), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(558)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3353306), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                _menuItems(ConstantTable2.ConstantHashValue(577)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358313), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                _menuItems(ConstantTable2.ConstantHashValue(224)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(458), StringTable.GetString(3358282), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                _menuItems(ConstantTable2.ConstantHashValue(145)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                _menuItems(ConstantTable2.ConstantHashValue(736)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3358363), StringTable.GetString(3358325), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                _menuItems(ConstantTable2.ConstantHashValue(691)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                _text1 = StringTable.GetString(3358445)
                _text2 = StringTable.GetString(3358426)
                _text3 = StringTable.GetString(3358431)
                _buttonString = _text1 & StringTable.GetString(3339551) & _text2 & StringTable.GetString(3339551) & _text3
                _menuItems(ConstantTable2.ConstantHashValue(733)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3358479), StringTable.GetString(3353210) & _buttonString, ConstantTable2.ConstantHashValue(264))
                _menuItems(ConstantTable2.ConstantHashValue(540)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(644), StringTable.GetString(3358397), StringTable.GetString(3358375), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                _menuItems(ConstantTable2.ConstantHashValue(734)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3358340), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                _menuItems(ConstantTable2.ConstantHashValue(37)) = _sub.FormatRaw(StringTable.GetString(3374116))
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(83), StringTable.GetString(3374088), StringTable.GetString(3374182), ConstantTable2.ConstantHashValue(5181), ConstantTable2.ConstantHashValue(5182))
                _menuItems(ConstantTable2.ConstantHashValue(17)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(843), StringTable.GetString(3374253), StringTable.GetString(3374328), ConstantTable2.ConstantHashValue(5183), ConstantTable2.ConstantHashValue(2776))
                _menuItems(ConstantTable2.ConstantHashValue(20)) = _sub.FormatRaw(StringTable.GetString(3374332))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(687), StringTable.GetString(3374325), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2084))
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3374284), StringTable.GetString(3374388), ConstantTable2.ConstantHashValue(149))
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(505), StringTable.GetString(3373056), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(2088))
                _menuItems(ConstantTable2.ConstantHashValue(19)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                _menuItems(ConstantTable2.ConstantHashValue(40)) = _sub.BuildLabelPlain(StringTable.GetString(3373141))
                _sub.BeginRow()
                ' The second arguments of the two suffixed labels are swapped on this screen:
                ' ConstantHashValue(0) here and ConstantHashValue(1) on the next label. Screens +
                ' 4 to + 6 pass them the other way round.
                _menuItems(ConstantTable2.ConstantHashValue(36)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373195), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5197), StringTable.GetString(3399301), _sub.CursorLeft + _sub.CursorWidth)
                _menuItems(ConstantTable2.ConstantHashValue(34)) = _sub.BuildLabelWithSuffix(StringTable.GetString(3373466), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2090), StringTable.GetString(3399387), _sub.CursorLeft + _sub.CursorWidth + ConstantTable2.ConstantHashValue(338))
                _sub.EndRow()
                ' Second text 3347408 replaces the 3373150 that screens + 4 to + 6 pass for this
                ' slot ConstantHashValue(2) item. The other four arguments are unchanged.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(149), StringTable.GetString(3373654), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(5184), ConstantTable2.ConstantHashValue(5185))
                ' This slot ConstantHashValue(10) item keeps label 3373742 and fourth argument
                ' ConstantHashValue(5186), with its own second text 3399431 and last argument
                ' ConstantHashValue(5198).
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3373742), StringTable.GetString(3399431), ConstantTable2.ConstantHashValue(5186), ConstantTable2.ConstantHashValue(5198))
                _sub.BeginRow()
                ' The single row item keeps label 3360388 but changes every other argument from
                ' screen + 4. It passes ConstantHashValue(1) first, second text 3358607 and fourth
                ' argument ConstantHashValue(5181).
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3360388), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(5181), ConstantTable2.ConstantHashValue(2078))
                ' No slot ConstantHashValue(329) item follows this row, so the label block's
                ' SetOffsets comes right after EndRow.
                _sub.EndRow()
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(238)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(340)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(667)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.TextHeadingC()
                _sub.SavePage()
                ' On this screen the title margins are ConstantHashValue(98), which the screens
                ' above use for their footers.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(33)) = _sub.MakeTitle(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title for string id 3397916 exists only on this screen. It takes slot
                ' ConstantHashValue(113), so the 3343103 title moves to slot ConstantHashValue(66)
                ' in the second group.
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.MakeTitle(StringTable.GetString(3397916), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                ' Among the ConstantHashValue(340) screens, slot ConstantHashValue(66) is used
                ' only here. Screens ConstantHashValue(135) and ConstantHashValue(57) use that
                ' slot for other items.
                _menuItems(ConstantTable2.ConstantHashValue(66)) = _sub.MakeTitle(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(94)) = _sub.MakeTitle(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(32)) = _sub.MakeTitle(StringTable.GetString(3365245), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))

                Dim _setting As New PanelLayoutHelper.StyleMetrics
                _setting.BaseOffset = ConstantTable2.ConstantHashValue(258)
                _setting.Offset3 = ConstantTable2.ConstantHashValue(170)
                _setting.Tint2 = ConstantTable2.ConstantHashValue(146)

                ' ConstantHashValue(5199) is used only here. The StyleMetrics above has no
                ' padding, so the first argument is the only thing that sets this call apart from
                ' the one on screen + 4.
                PanelLayoutHelper.LayoutPanelB(ConstantTable2.ConstantHashValue(5199), _setting, _menuItems, _sub, ConstantTable2.ConstantHashValue(728))

                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(220)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(209)) = _sub.MakeFooter(StringTable.GetString(3342983), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.BackupPage(True)
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(212)) = _sub.MakeFooter(StringTable.GetString(3343103), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(47)) = _sub.MakeFooter(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(524)) = _sub.MakeFooter(StringTable.GetString(3366478), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _sub.RestoreBackup(True)
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                ' The buttons split six and seven here, with ConstantHashValue(85) as the middle
                ' LayoutColumns argument.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3387951), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                ' The 3342983 button takes slot ConstantHashValue(233) here. Screens + 4 to + 6
                ' give that slot to the 3382107 button, which this screen does not build.
                _menuItems(ConstantTable2.ConstantHashValue(233)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349603), StringTable.GetString(3342983))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349599), StringTable.GetString(3343103))
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388056), StringTable.GetString(3388047))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388145), StringTable.GetString(3373056))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388216), StringTable.GetString(3388214))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388234), StringTable.GetString(3388344))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388328), StringTable.GetString(3388395))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3388352), StringTable.GetString(3381626))
                ' The first group ends after six buttons, and the second ends with this seventh.
                ' Slot ConstantHashValue(236) is the last one assigned, and slots
                ' ConstantHashValue(261) and ConstantHashValue(262) are never assigned, so they
                ' stay Nothing.
                _menuItems(ConstantTable2.ConstantHashValue(236)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3381630), StringTable.GetString(3381615))

            ' This is the only screen that sets a different _labelName string id. It also builds
            ' the titles without the SavePage, Backup and Restore sequence, has no LayoutPanelB
            ' pass, adds a second label block after a second SetOffsets, and builds a single
            ' footer.
            Case ConstantTable2.ConstantHashValue(135)
                _labelName = StringTable.GetString(3396144)
                ' Slot ConstantHashValue(299) is filled further down, so this value is the top
                ' index for this screen.
                _length = ConstantTable2.ConstantHashValue(299)
                ' The array is sized to ConstantHashValue(299) here, not ConstantHashValue(667).
                ' An index that works on the ConstantHashValue(340) screens is not automatically
                ' in range here, so each index copied into this case has to resolve to no more
                ' than _length.
                ReDim _menuItems(_length)
                ' The third argument is looked up here. Screens + 5 and + 6 of the first group
                ' pass a literal -1 in this position.
                _sub.InitPage(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(629), True)
                ' The header is the single string id 3396206, passed straight to BuildHeaderText
                ' with an empty second argument. No separator join is involved.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(573), _sub.BuildHeaderText(StringTable.GetString(3396206), ""), ConstantTable2.ConstantHashValue(85))
                ' The status texts go to slots ConstantHashValue(213) and ConstantHashValue(111)
                ' on this screen. Every ConstantHashValue(340) screen uses ConstantHashValue(147)
                ' and ConstantHashValue(110).
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.BuildStatusText(StringTable.GetString(3339527), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.BuildStatusText(StringTable.GetString(3339659), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot ConstantHashValue(287) holds the 3396485 text here. Screens
                ' ConstantHashValue(135) + 1, ConstantHashValue(57) and ConstantHashValue(56) put
                ' it in slot ConstantHashValue(295), and screens ConstantHashValue(135) + 4,
                ' ConstantHashValue(1537) and ConstantHashValue(2352) put it in slot
                ' ConstantHashValue(296).
                _menuItems(ConstantTable2.ConstantHashValue(287)) = _sub.FormatPlain(StringTable.GetString(3396485))
                ' This full button passes ConstantHashValue(1) first and ConstantHashValue(338)
                ' last. Its second id 3369777 is the one that screen + 7 of the first group also
                ' passes.
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3419143), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                ' The 3419392 text is built on every screen from this one on, always in slot
                ' ConstantHashValue(21) and always right after the 3339760 text.
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                ' Slot ConstantHashValue(298) holds a FormatRaw text here and on screen
                ' ConstantHashValue(57). On the screens whose top index is ConstantHashValue(298),
                ' it holds a FormatWithCount.
                _menuItems(ConstantTable2.ConstantHashValue(298)) = _sub.FormatRaw(StringTable.GetString(3419590))
                ' Slot ConstantHashValue(8) holds a range item on every screen from here on. Label
                ' 3419688 is also used by the slot ConstantHashValue(8) items on screens
                ' ConstantHashValue(57) and ConstantHashValue(56).
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(30), StringTable.GetString(3419688), StringTable.GetString(3419657), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3422))
                ' This index equals _length, so this item fills the top slot.
                _menuItems(ConstantTable2.ConstantHashValue(299)) = _sub.FormatRaw(StringTable.GetString(3419869))
                ' This range button uses slot ConstantHashValue(14), which no other screen in this
                ' method assigns.
                _menuItems(ConstantTable2.ConstantHashValue(14)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3419855), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3416))
                ' Slot ConstantHashValue(105) holds a FormatRaw text here. On screens + 4 to + 6
                ' of the first group it holds label A, and on ConstantHashValue(135) + 4 and
                ' ConstantHashValue(2352) it holds a range item.
                _menuItems(ConstantTable2.ConstantHashValue(105)) = _sub.FormatRaw(StringTable.GetString(3420014))
                ' The two full buttons in slots ConstantHashValue(4) and ConstantHashValue(17)
                ' share caption 3419983, first argument ConstantHashValue(7) and last argument
                ' ConstantHashValue(338). Only their second ids differ.
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3419983), StringTable.GetString(3420090), ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(17)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3419983), StringTable.GetString(3420033), ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' The items in slots ConstantHashValue(2) and ConstantHashValue(12) both pass
                ' ConstantHashValue(92) first and ConstantHashValue(332) fourth, the same pair
                ' that the slot ConstantHashValue(14) button above passes.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3420104), StringTable.GetString(3418150), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(1691))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3418139), StringTable.GetString(3418249), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(5200))
                ' Slot ConstantHashValue(173) is assigned only on this screen. The same lookup is
                ' the first button margin further down.
                _menuItems(ConstantTable2.ConstantHashValue(173)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3418417), StringTable.GetString(3418369), ConstantTable2.ConstantHashValue(338))
                ' Screens + 4 to + 7 of the first group build this 3374332 text with FormatRaw in
                ' slot ConstantHashValue(20). Here it uses FormatPlain and goes to slot
                ' ConstantHashValue(295).
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatPlain(StringTable.GetString(3374332))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(687), StringTable.GetString(3388047), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(1692))
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3418590), StringTable.GetString(3418570), ConstantTable2.ConstantHashValue(338))
                ' This slot ConstantHashValue(16) item keeps label 3373056, first argument
                ' ConstantHashValue(505) and fourth argument ConstantHashValue(474) from the first
                ' group. Its second text is 3347408 and its last argument is
                ' ConstantHashValue(3414).
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(505), StringTable.GetString(3373056), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(474), ConstantTable2.ConstantHashValue(3414))
                ' From here the label block uses the offsets ConstantHashValue(149) and
                ' ConstantHashValue(206). The ConstantHashValue(340) screens pass
                ' ConstantHashValue(245) first.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                ' From screen ConstantHashValue(135) on, label A takes slot ConstantHashValue(11)
                ' and label C slot ConstantHashValue(98). Screens ConstantHashValue(57) and
                ' ConstantHashValue(56) put label A in slot ConstantHashValue(52) instead.
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                ' FormatDefault goes to slot ConstantHashValue(297) here, not to the top slot. On
                ' this screen the top slot, ConstantHashValue(299), holds a FormatRaw text
                ' instead.
                _menuItems(ConstantTable2.ConstantHashValue(297)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                ' Heading C takes slot ConstantHashValue(136) on every screen from this one on.
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                ' With no SavePage before them, these two titles follow straight on from the label
                ' block with no column split.
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3419051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Only two titles are built, one after the other. The first uses string id
                ' 3419051, which the single footer below repeats.
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3366287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                ' This screen has no layout pass, so this button is followed directly by the
                ' second SetOffsets call.
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This second SetOffsets starts an extra label section that only this screen
                ' builds. Everything from here to the heading is built under these offsets.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                ' Slot ConstantHashValue(300) holds the 3417504 text that starts the extra label
                ' section. It is the first item built under the new offsets.
                _menuItems(ConstantTable2.ConstantHashValue(300)) = _sub.FormatPlain(StringTable.GetString(3417504))
                ' This BuildLabelTextBasic passes ConstantHashValue(3374) last. The one in the
                ' first label block passes ConstantHashValue(207) in that position.
                _menuItems(ConstantTable2.ConstantHashValue(31)) = _sub.BuildLabelTextBasic(StringTable.GetString(3417640), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3374))
                ' BuildIndexedButtonBasic takes no arguments, so only this assignment decides its
                ' slot. No other case in this method calls it.
                _menuItems(ConstantTable2.ConstantHashValue(68)) = _sub.BuildIndexedButtonBasic()
                _sub.BeginRow()
                ' The only BuildLabelTextOffset in the method. It sits alone in its row.
                _menuItems(ConstantTable2.ConstantHashValue(88)) = _sub.BuildLabelTextOffset(StringTable.GetString(3417689), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1273), ConstantTable2.ConstantHashValue(261))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(278)) = _sub.FormatPlain(StringTable.GetString(3417903))
                _menuItems(ConstantTable2.ConstantHashValue(67)) = _sub.BuildLabelPlain(StringTable.GetString(3418009))
                _sub.BeginRow()
                ' This is the cursor's right edge pulled back by ConstantHashValue(12). For
                ' example, a CursorLeft of 10, a CursorWidth of 100 and a pull-back of 12 give 98.
                ' The value is read when this call runs, inside the row.
                _menuItems(ConstantTable2.ConstantHashValue(458)) = _sub.BuildLabelWithHeight(StringTable.GetString(3416095), _sub.CursorLeft + _sub.CursorWidth - ConstantTable2.ConstantHashValue(12))
                _sub.EndRow()
                ' These two full buttons pass ConstantHashValue(1) first, where the footer buttons
                ' below pass ConstantHashValue(7). Each has its own pair of string ids.
                _menuItems(ConstantTable2.ConstantHashValue(86)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3416260), StringTable.GetString(3416415))
                _menuItems(ConstantTable2.ConstantHashValue(87)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3416608), StringTable.GetString(3416603))
                ' This label text is the last item before heading E. It passes
                ' ConstantHashValue(3394) last, against ConstantHashValue(3374) for the label text
                ' near the top of this section.
                _menuItems(ConstantTable2.ConstantHashValue(66)) = _sub.BuildLabelTextBasic(StringTable.GetString(3416760), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3394))
                ' Here heading E comes after the extra section, not right after SetOffsets. So the
                ' whole section is built before it, under the same offsets.
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                ' No SavePage is taken before the single footer, so it needs no RestorePage or
                ' LayoutColumns step.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                ' Slot ConstantHashValue(41) receives the only footer on this screen, for the same
                ' string id 3419051 as the first title.
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3419051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                ' The SavePage for the buttons comes after the footer text, so the first five
                ' buttons and the last five both start from this point.
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                ' Four of the ten buttons reuse pairs from the ConstantHashValue(340) screens:
                ' 3387951 with 3349543, 3349523 with 3329797, 3349617 with 3349612, and 3349506
                ' with 3329896. The rest use ids found only on this screen.
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3387951), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3416960), StringTable.GetString(3417060))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423234), StringTable.GetString(3423343))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3349612))
                _sub.RestorePage()
                ' ConstantHashValue(338) is the middle LayoutColumns argument for the buttons here
                ' and on ConstantHashValue(135) + 1.
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423667), StringTable.GetString(3423683))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423752), StringTable.GetString(3423935))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423881), StringTable.GetString(3423981))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3424254), StringTable.GetString(3424222))

            ' This screen's top index is ConstantHashValue(295), and slot ConstantHashValue(295)
            ' is filled just below. Several index values used on other screens lie outside this
            ' range check unless the lookup keeps them at or under that value.
            Case ConstantTable2.ConstantHashValue(135) + 1
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(295)
                ReDim _menuItems(_length)
                ' Only this screen passes ConstantHashValue(191) as the first SetPageVisibility
                ' argument.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(160), True)
                ' The header cell passes ConstantHashValue(8) first and ConstantHashValue(2041)
                ' second. The header text is the single id 3422398, with no join.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(2041), _sub.BuildHeaderText(StringTable.GetString(3422398), ""), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatPlain(StringTable.GetString(3396485))
                ' Only the caption id, 3422642, sets this button apart from the slot
                ' ConstantHashValue(6) button on screen ConstantHashValue(135).
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3422642), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                ' BuildPairText takes the place of the first range button here and takes no
                ' leading ConstantHashValue argument.
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildPairText(StringTable.GetString(3422874), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                ' The label of this slot ConstantHashValue(8) item, 3423199, is also the first
                ' string of the BuildButtonBasic footer button in slot ConstantHashValue(115)
                ' below.
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(41), StringTable.GetString(3423199), StringTable.GetString(3423173), ConstantTable2.ConstantHashValue(657), ConstantTable2.ConstantHashValue(3125))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                ' Both range items before the label block pass ConstantHashValue(109) first and
                ' ConstantHashValue(471) fourth. They differ in label, second text and last
                ' argument.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(109), StringTable.GetString(3421433), StringTable.GetString(3421487), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(3412))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(109), StringTable.GetString(3421564), StringTable.GetString(3421600), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(3410))
                ' Only this screen passes ConstantHashValue(212) first to the SetOffsets call
                ' before its label block. Every screen uses its own first value there, except that
                ' screens ConstantHashValue(1537) and ConstantHashValue(2352) share
                ' ConstantHashValue(137) and the first-group screens share ConstantHashValue(245).
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                ' LayoutDefault runs on the array after the sub panel and before label A. Every
                ' slot assigned below is still Nothing when it runs. Screens
                ' ConstantHashValue(135) + 4, ConstantHashValue(57), ConstantHashValue(56),
                ' ConstantHashValue(1537) and ConstantHashValue(2352) make the same call at the
                ' same point.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), _menuItems, _sub)
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                ' FormatDefault goes to slot ConstantHashValue(106) on this screen only.
                _menuItems(ConstantTable2.ConstantHashValue(106)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3419051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The second title uses string id 3421732, which no other screen uses. No footer
                ' is built for it.
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3421732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                ' BuildSpacedButtonSimple takes slot ConstantHashValue(48) here. It gets the
                ' caption id 3343241 and the same ConstantHashValue(12), ConstantHashValue(187),
                ' ConstantHashValue(0) and ConstantHashValue(141) that BuildFullButtonHeight gets
                ' on other screens.
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343241), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel sees only the slots filled above. The heading, footer and buttons
                ' below are assigned after it returns.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(448), _menuItems, _sub, ConstantTable2.ConstantHashValue(85))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3419051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                ' These footer buttons use BuildButtonBasic with five arguments, and all of them
                ' pass ConstantHashValue(223) last.
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349543), StringTable.GetString(3422000), ConstantTable2.ConstantHashValue(2451), ConstantTable2.ConstantHashValue(223))
                ' The first string 3423199 is the label of the slot ConstantHashValue(8) item
                ' above. The six BuildButtonBasic calls each pass a different fourth value.
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423199), StringTable.GetString(3422092), ConstantTable2.ConstantHashValue(733), ConstantTable2.ConstantHashValue(223))
                ' This button pairs 3329896, the second range button's label, with 3339760, the
                ' text in slot ConstantHashValue(23) near the top.
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3329896), StringTable.GetString(3339760), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Three buttons go in each group here, split by RestorePage and the LayoutColumns
                ' call below.
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(309))
                ' This button pairs 3329797, the first item's label in slot ConstantHashValue(25)
                ' on other screens, with 3419392, the text in slot ConstantHashValue(21).
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3329797), StringTable.GetString(3419392), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3420337), StringTable.GetString(3420289), ConstantTable2.ConstantHashValue(3274), ConstantTable2.ConstantHashValue(223))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3420520), StringTable.GetString(3420505), ConstantTable2.ConstantHashValue(3454), ConstantTable2.ConstantHashValue(223))

            ' The header uses FormatCell, which takes no fourth argument. The button at slot
            ' ConstantHashValue(6) is a BuildTypedButtonHeight, and slot ConstantHashValue(298),
            ' the top slot, holds a FormatWithCount. Screens ConstantHashValue(1537) and
            ' ConstantHashValue(2352) start the same way.
            Case ConstantTable2.ConstantHashValue(135) + 4
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(298)
                ReDim _menuItems(_length)
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(160), True)
                ' FormatCell takes three arguments here: ConstantHashValue(2),
                ' ConstantHashValue(739) and the header text built from the single id 3420509.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCell(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(739), _sub.BuildHeaderText(StringTable.GetString(3420509), ""))
                _menuItems(ConstantTable2.ConstantHashValue(296)) = _sub.FormatPlain(StringTable.GetString(3396485))
                ' This typed button passes an empty string in its sixth position. Screen
                ' ConstantHashValue(57) is the only one that passes a string id there.
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(1502), "", ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                ' This slot ConstantHashValue(8) item passes ConstantHashValue(88) first and label
                ' 3423199, the label that screen ConstantHashValue(135) + 1 also uses, with its
                ' own second text 3420858.
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3423199), StringTable.GetString(3420858), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                ' The tool button goes to slot ConstantHashValue(28) with ConstantHashValue(12) on
                ' this screen and its two copies. Other screens use slot ConstantHashValue(215)
                ' with ConstantHashValue(7).
                _menuItems(ConstantTable2.ConstantHashValue(28)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(12))
                ' This index equals _length, so this item fills the top slot.
                _menuItems(ConstantTable2.ConstantHashValue(298)) = _sub.FormatWithCount(StringTable.GetString(3411695), ConstantTable2.ConstantHashValue(1562))
                ' This item's second text, 3329903, is also the second text of the slot
                ' ConstantHashValue(24) button above.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3411797), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3398))
                ' Slot ConstantHashValue(295) holds a FormatRaw text here. On screen
                ' ConstantHashValue(135) + 1 the same lookup is the top index, and the slot holds
                ' the 3396485 text.
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatRaw(StringTable.GetString(3411927))
                ' Screens ConstantHashValue(1537) and ConstantHashValue(2352) build this same
                ' button with ConstantHashValue(338) last instead of ConstantHashValue(149).
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3409925), StringTable.GetString(3410110), ConstantTable2.ConstantHashValue(149))
                ' The left edge moves right by ConstantHashValue(4), and the width shrinks by the
                ' same amount, so the right edge stays at CursorLeft + CursorWidth. For example, a
                ' left of 20, a width of 200 and a shift of 4 give 24 and 196, which still end at
                ' 220. Both values are read before the call runs.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButtonText(ConstantTable2.ConstantHashValue(631), StringTable.GetString(3410229), StringTable.GetString(3410250), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(3396), "", ConstantTable2.ConstantHashValue(0), _sub.CursorLeft + ConstantTable2.ConstantHashValue(4), _sub.CursorWidth - ConstantTable2.ConstantHashValue(4))
                _sub.BeginRow()
                ' The same inset is read again inside the row, after the item above has been
                ' built.
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButtonText(ConstantTable2.ConstantHashValue(203), StringTable.GetString(3410515), StringTable.GetString(3348005), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(5201), "", ConstantTable2.ConstantHashValue(0), _sub.CursorLeft + ConstantTable2.ConstantHashValue(4), _sub.CursorWidth - ConstantTable2.ConstantHashValue(4))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(287)) = _sub.FormatRaw(StringTable.GetString(3410805))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(631), StringTable.GetString(3410916), StringTable.GetString(3421487), ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(3393))
                ' With the tool button in slot ConstantHashValue(28), slot ConstantHashValue(215)
                ' holds this full button instead.
                _menuItems(ConstantTable2.ConstantHashValue(215)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3410884), StringTable.GetString(3409037), ConstantTable2.ConstantHashValue(85))
                ' This third inset item is built outside any row. Like the first one, it reads
                ' CursorLeft and CursorWidth when the call runs, which here is after the full
                ' button above.
                _menuItems(ConstantTable2.ConstantHashValue(105)) = _sub.BuildRangeButtonText(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3409195), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(142), ConstantTable2.ConstantHashValue(5202), "", ConstantTable2.ConstantHashValue(0), _sub.CursorLeft + ConstantTable2.ConstantHashValue(4), _sub.CursorWidth - ConstantTable2.ConstantHashValue(4))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), _menuItems, _sub)
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(297)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3419051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The second and third titles use ids 3409573 and 3409699. The button in slot
                ' ConstantHashValue(60) below reuses 3409699 as its second id.
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3409573), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.MakeTitle(StringTable.GetString(3409699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343241), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(664) here and on screens
                ' ConstantHashValue(1537) and ConstantHashValue(2352).
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(664), _menuItems, _sub, ConstantTable2.ConstantHashValue(85))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                ' Slot ConstantHashValue(41) holds the only footer here, as on screens
                ' ConstantHashValue(135) and ConstantHashValue(135) + 1.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3419051), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                ' The first button's caption is 3407949 here and on screens
                ' ConstantHashValue(1537) and ConstantHashValue(2352).
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3407949), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3423199))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                ' Four buttons come before RestorePage and five after it. ConstantHashValue(173)
                ' is the middle LayoutColumns argument.
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3408586), StringTable.GetString(3408807))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423881), StringTable.GetString(3415379))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415491), StringTable.GetString(3409699))
                ' The slot ConstantHashValue(55) button carries id 3415742 here. Screen
                ' ConstantHashValue(1537) does not build it, and ConstantHashValue(2352) builds it
                ' again.
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415618), StringTable.GetString(3415742))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415685), StringTable.GetString(3415913))

            ' Both screen numbers match here and the block is empty. They return with every ByRef
            ' argument unchanged, the same as a value no Case lists. Because this Case is tested
            ' before the ones below, it also takes either number ahead of any later Case that
            ' yields the same value.
            Case ConstantTable2.ConstantHashValue(135) + 2, ConstantTable2.ConstantHashValue(135) + 3

            ' This screen puts the sub panel in slot ConstantHashValue(16), so BuildLabelForIndex
            ' passes ConstantHashValue(16) too. It builds nine range items after the tool button,
            ' mostly with first argument ConstantHashValue(19). Its thirteen footer buttons run in
            ' a single sequence with no RestorePage or LayoutColumns step.
            Case ConstantTable2.ConstantHashValue(57)
                _labelName = StringTable.GetString(3339497)
                ' Slot ConstantHashValue(299) is filled further down, so this value is the top
                ' index.
                _length = ConstantTable2.ConstantHashValue(299)
                ReDim _menuItems(_length)
                ' This screen passes ConstantHashValue(265) first. On screens + 4 to + 7 the same
                ' lookup is the first LayoutColumns argument for the titles.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), True)
                ' The header cell ends with ConstantHashValue(271), a value no other header cell
                ' in this method passes.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(5030), _sub.BuildHeaderText(StringTable.GetString(3414017), ""), ConstantTable2.ConstantHashValue(271))
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatPlain(StringTable.GetString(3396485))
                ' The second id 3414373 of this slot ConstantHashValue(6) button is shared with
                ' screen ConstantHashValue(56). Its last argument here is ConstantHashValue(116).
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3414279), StringTable.GetString(3414373), ConstantTable2.ConstantHashValue(116))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3349385), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                ' This slot ConstantHashValue(8) call is the same on screens ConstantHashValue(57)
                ' and ConstantHashValue(56).
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3419688), StringTable.GetString(3414830), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1193))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(298)) = _sub.FormatRaw(StringTable.GetString(3414794))
                ' The items in slots ConstantHashValue(2) and ConstantHashValue(12) pass
                ' ConstantHashValue(1) first and take different fourth arguments,
                ' ConstantHashValue(117) and ConstantHashValue(236).
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3414906), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(1958))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3415018), StringTable.GetString(3373150), ConstantTable2.ConstantHashValue(236), ConstantTable2.ConstantHashValue(260))
                ' Slot ConstantHashValue(149) holds a plain label here, the only time that lookup
                ' is used as a slot in this method.
                _menuItems(ConstantTable2.ConstantHashValue(149)) = _sub.BuildLabelPlain(StringTable.GetString(3414978))
                _menuItems(ConstantTable2.ConstantHashValue(299)) = _sub.FormatRaw(StringTable.GetString(3413109))
                ' Only this screen builds the tool button in slot ConstantHashValue(117) with
                ' argument ConstantHashValue(8).
                _menuItems(ConstantTable2.ConstantHashValue(117)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(8))
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3413059), StringTable.GetString(3413182), ConstantTable2.ConstantHashValue(136))
                ' From here to slot ConstantHashValue(111), every range item passes
                ' ConstantHashValue(19) first and second text 3347408. They differ in label,
                ' fourth argument and last argument. The typed button in slot
                ' ConstantHashValue(147) interrupts the run.
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetString(3413222), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(3712))
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetString(3413308), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(3344), ConstantTable2.ConstantHashValue(3713))
                _menuItems(ConstantTable2.ConstantHashValue(26)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetString(3413265), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(3344), ConstantTable2.ConstantHashValue(3714))
                ' This typed button sits among the range items in slot ConstantHashValue(147). It
                ' passes string id 3413403 in the position the other typed buttons leave empty,
                ' and ConstantHashValue(115) last.
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3413312), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4945), ConstantTable2.ConstantHashValue(4946), StringTable.GetString(3413403), ConstantTable2.ConstantHashValue(115))
                ' The labels of this item and the next two, 3413381, 3413440 and 3413578, are
                ' reused as second ids of the footer buttons in slots ConstantHashValue(218),
                ' ConstantHashValue(49) and ConstantHashValue(50).
                _menuItems(ConstantTable2.ConstantHashValue(110)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetString(3413381), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(4080))
                _menuItems(ConstantTable2.ConstantHashValue(213)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetString(3413440), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(4086))
                _menuItems(ConstantTable2.ConstantHashValue(111)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(19), StringTable.GetString(3413578), StringTable.GetString(3347408), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(4091))
                ' The last range item before the label block switches to ConstantHashValue(109)
                ' first and second text 3358607.
                _menuItems(ConstantTable2.ConstantHashValue(118)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(109), StringTable.GetString(3413700), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(259))
                ' Both label block offsets are ConstantHashValue(206) on this screen.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The argument must match the slot that BuildSubPanel fills below:
                ' ConstantHashValue(16) on this screen.
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildSubPanel()
                _sub.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), _menuItems, _sub)
                _menuItems(ConstantTable2.ConstantHashValue(52)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(297)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                ' Five titles are built in one run with no SavePage split. Slots
                ' ConstantHashValue(644) and ConstantHashValue(203) hold titles only on this
                ' screen.
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(66)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3412176), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(644)) = _sub.MakeTitle(StringTable.GetString(3412245), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(203)) = _sub.MakeTitle(StringTable.GetString(3412293), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel gets ConstantHashValue(3355) here. It runs before the heading,
                ' footers and buttons below are assigned.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3355), _menuItems, _sub, ConstantTable2.ConstantHashValue(85))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                ' Both footer margins are ConstantHashValue(206), as on screens + 4 to + 7.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' The five footers repeat the five title ids in order, in slots
                ' ConstantHashValue(41), ConstantHashValue(107), ConstantHashValue(9),
                ' ConstantHashValue(10) and ConstantHashValue(204).
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(107)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.MakeFooter(StringTable.GetString(3412176), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.MakeFooter(StringTable.GetString(3412245), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(204)) = _sub.MakeFooter(StringTable.GetString(3412293), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                ' After this SavePage, all thirteen buttons are built one after another from these
                ' margins.
                _sub.SavePage()
                ' The button margins start from ConstantHashValue(238), a value no other button
                ' group in this method uses.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(309))
                ' The first button's caption is 3412737, the same as on screen
                ' ConstantHashValue(56).
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3412737), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                ' This button pairs 3349617 with 3423199, the label of the slot
                ' ConstantHashValue(8) item on screens ConstantHashValue(135) + 1 and + 4,
                ' ConstantHashValue(1537) and ConstantHashValue(2352). Screens
                ' ConstantHashValue(135) + 4, ConstantHashValue(56), ConstantHashValue(1537) and
                ' ConstantHashValue(2352) use the same pair.
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3423199))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3435535), StringTable.GetString(3435648))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3435813), StringTable.GetString(3435866))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3435843), StringTable.GetString(3435953))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3436002), StringTable.GetString(3436078))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3436150), StringTable.GetString(3436113))
                _menuItems(ConstantTable2.ConstantHashValue(218)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3436339), StringTable.GetString(3413381))
                _menuItems(ConstantTable2.ConstantHashValue(49)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3436312), StringTable.GetString(3413440))
                _menuItems(ConstantTable2.ConstantHashValue(50)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3436310), StringTable.GetString(3413578))
                _menuItems(ConstantTable2.ConstantHashValue(53)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3436531), StringTable.GetString(3434502))

            ' This screen's top index is ConstantHashValue(301), and slot ConstantHashValue(301)
            ' is filled at the FormatRaw further down. The sub panel uses slot
            ' ConstantHashValue(16), as on screen ConstantHashValue(57).
            Case ConstantTable2.ConstantHashValue(56)
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(301)
                ReDim _menuItems(_length)
                ' This screen passes ConstantHashValue(843) first. On screens + 4 to + 7 the same
                ' lookup is the first argument of the slot ConstantHashValue(17) range item.
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(843), ConstantTable2.ConstantHashValue(160), True)
                ' The header cell ends with ConstantHashValue(191), as does the slot
                ' ConstantHashValue(6) button below.
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCellWithValue(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1880), _sub.BuildHeaderText(StringTable.GetString(3434927), ""), ConstantTable2.ConstantHashValue(191))
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatPlain(StringTable.GetString(3396485))
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3435011), StringTable.GetString(3414373), ConstantTable2.ConstantHashValue(191))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3349385), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3419688), StringTable.GetString(3414830), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1193))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                ' Slot ConstantHashValue(43) holds a FormatRaw text only on this screen.
                _menuItems(ConstantTable2.ConstantHashValue(43)) = _sub.FormatRaw(StringTable.GetString(3433603))
                ' Both range items before the spacer pass ConstantHashValue(203) first. The slot
                ' ConstantHashValue(2) item reuses label 3414906 from screen
                ' ConstantHashValue(57), with every other argument changed.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetString(3414906), StringTable.GetString(3407116), ConstantTable2.ConstantHashValue(2979), ConstantTable2.ConstantHashValue(1966))
                ' This item's label, 3434164, is the second id of the footer button in slot
                ' ConstantHashValue(56) below.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetString(3434164), StringTable.GetString(3348005), ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(1854))
                ' A spacer of ConstantHashValue(4) takes slot ConstantHashValue(147) here. The
                ' first group uses ConstantHashValue(147) for a status text.
                _menuItems(ConstantTable2.ConstantHashValue(147)) = _sub.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                ' Slot ConstantHashValue(296) holds a plain label here. Screen
                ' ConstantHashValue(135) + 4 uses that slot for the 3396485 text.
                _menuItems(ConstantTable2.ConstantHashValue(296)) = _sub.BuildLabelPlain(StringTable.GetString(3434483))
                _menuItems(ConstantTable2.ConstantHashValue(301)) = _sub.FormatRaw(StringTable.GetString(3432515))
                ' Slot ConstantHashValue(15) holds a range item here. Every other screen that
                ' assigns this slot puts a full button in it.
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(212), StringTable.GetString(3432602), StringTable.GetString(3358607), ConstantTable2.ConstantHashValue(2502), ConstantTable2.ConstantHashValue(4977))
                ' The label block starts with offsets ConstantHashValue(98) and
                ' ConstantHashValue(206).
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(16)) = _sub.BuildSubPanel()
                _sub.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), _menuItems, _sub)
                _menuItems(ConstantTable2.ConstantHashValue(52)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                ' FormatDefault goes to slot ConstantHashValue(42) on this screen only.
                _menuItems(ConstantTable2.ConstantHashValue(42)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(107)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title id 3433086 has no footer of the same id. The third footer below uses
                ' 3439871 instead.
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3433086), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The fourth title's id, 3433286, is repeated by the footer in slot
                ' ConstantHashValue(113) and by the button in slot ConstantHashValue(58).
                _menuItems(ConstantTable2.ConstantHashValue(9)) = _sub.MakeTitle(StringTable.GetString(3433286), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildFullButtonHeight(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343251), StringTable.GetString(3343241), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This screen passes ConstantHashValue(3225) first, a value no other LayoutPanel
                ' call uses.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3225), _menuItems, _sub, ConstantTable2.ConstantHashValue(85))
                ' Both offsets are ConstantHashValue(218) on this screen. Every other screen
                ' passes ConstantHashValue(85) second before the heading.
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                ' The footer margins start from ConstantHashValue(89), which no other screen uses.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(112)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(10)) = _sub.MakeFooter(StringTable.GetString(3439871), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(113)) = _sub.MakeFooter(StringTable.GetString(3433286), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3412737), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3423199))
                _menuItems(ConstantTable2.ConstantHashValue(59)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                ' Four buttons come before RestorePage and three after it.
                _sub.RestorePage()
                ' The middle argument is ConstantHashValue(339), the only use of that value in the
                ' method.
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3435535), StringTable.GetString(3435648))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3438660), StringTable.GetString(3434164))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3438762), StringTable.GetString(3433286))

            ' This follows screen ConstantHashValue(135) + 4 except in these places. The typed
            ' button passes ConstantHashValue(338) last. Slots ConstantHashValue(12) and
            ' ConstantHashValue(4) use BuildRangeButton with no cursor-derived arguments. Slots
            ' ConstantHashValue(215) and ConstantHashValue(105) are not built. A title and footer
            ' are added for the second range button's label. The footers go to slots
            ' ConstantHashValue(356), ConstantHashValue(198), ConstantHashValue(199) and
            ' ConstantHashValue(221). Slot ConstantHashValue(55) gets no button.
            Case ConstantTable2.ConstantHashValue(1537)
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(298)
                ReDim _menuItems(_length)
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(160), True)
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCell(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(739), _sub.BuildHeaderText(StringTable.GetString(3420509), ""))
                _menuItems(ConstantTable2.ConstantHashValue(296)) = _sub.FormatPlain(StringTable.GetString(3396485))
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(1502), "", ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3423199), StringTable.GetString(3420858), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(28)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(12))
                _menuItems(ConstantTable2.ConstantHashValue(298)) = _sub.FormatWithCount(StringTable.GetString(3411695), ConstantTable2.ConstantHashValue(1562))
                ' Only the last argument, ConstantHashValue(5203), differs from the slot
                ' ConstantHashValue(2) item on ConstantHashValue(135) + 4.
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3411797), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(5203))
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatRaw(StringTable.GetString(3411927))
                ' This full button ends with ConstantHashValue(338). ConstantHashValue(135) + 4
                ' passes ConstantHashValue(149) there.
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3409925), StringTable.GetString(3410110), ConstantTable2.ConstantHashValue(338))
                ' Built with plain BuildRangeButton, this item takes its position from _sub alone.
                ' Screen ConstantHashValue(135) + 4 passes an inset left and width here.
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(631), StringTable.GetString(3410229), StringTable.GetString(3410250), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(5204))
                _sub.BeginRow()
                ' This item is built with BuildRangeButton inside the row. It keeps the label,
                ' second text, fourth argument and last argument ConstantHashValue(5201) of the
                ' inset version on ConstantHashValue(135) + 4.
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetString(3410515), StringTable.GetString(3348005), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(5201))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(287)) = _sub.FormatRaw(StringTable.GetString(3410805))
                ' No slot ConstantHashValue(215) or ConstantHashValue(105) item follows, so this
                ' range button is the last item before SetOffsets.
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(631), StringTable.GetString(3410916), StringTable.GetString(3421487), ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(3393))
                ' The label block's SetOffsets passes ConstantHashValue(137) first here and on
                ' ConstantHashValue(2352).
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), _menuItems, _sub)
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(297)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                ' The first title uses id 3438559, which has no matching footer. The footers below
                ' start with 3329797.
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3438559), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(41) holds a title on this screen and on screen
                ' ConstantHashValue(2352). On every other screen that slot holds the first footer.
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3409573), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.MakeTitle(StringTable.GetString(3409699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343241), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(664), _menuItems, _sub, ConstantTable2.ConstantHashValue(85))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                ' Footer margins here are ConstantHashValue(173), the value the footer buttons
                ' below also use first.
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(206))
                ' Slot ConstantHashValue(41) already holds a title on this screen, so a footer
                ' written there would replace it. The footers therefore take their own slots.
                _menuItems(ConstantTable2.ConstantHashValue(356)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(198)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(199)) = _sub.MakeFooter(StringTable.GetString(3409573), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(221)) = _sub.MakeFooter(StringTable.GetString(3409699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3407949), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3423199))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3408586), StringTable.GetString(3408807))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423881), StringTable.GetString(3415379))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415491), StringTable.GetString(3409699))
                ' The second group ends after four buttons. The 3415742 button that
                ' ConstantHashValue(135) + 4 puts in slot ConstantHashValue(55) is not built, so
                ' that slot stays Nothing.
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415685), StringTable.GetString(3415913))

            ' This follows screen ConstantHashValue(1537) except in these places. The range items
            ' at slots ConstantHashValue(2) and ConstantHashValue(12) end with
            ' ConstantHashValue(5205) and ConstantHashValue(1935). A range item is added at slot
            ' ConstantHashValue(105). A title, a footer and a button are added for string id
            ' 3415742.
            Case ConstantTable2.ConstantHashValue(2352)
                _labelName = StringTable.GetString(3339497)
                _length = ConstantTable2.ConstantHashValue(298)
                ReDim _menuItems(_length)
                _sub.SetPageVisibility(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(160), True)
                _menuItems(ConstantTable2.ConstantHashValue(1)) = _sub.FormatCell(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(739), _sub.BuildHeaderText(StringTable.GetString(3420509), ""))
                _menuItems(ConstantTable2.ConstantHashValue(296)) = _sub.FormatPlain(StringTable.GetString(3396485))
                _menuItems(ConstantTable2.ConstantHashValue(6)) = _sub.BuildTypedButtonHeight(ConstantTable2.ConstantHashValue(1), StringTable.GetString(3369777), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1869), ConstantTable2.ConstantHashValue(1502), "", ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(23)) = _sub.FormatPlain(StringTable.GetString(3339760))
                _menuItems(ConstantTable2.ConstantHashValue(21)) = _sub.FormatPlain(StringTable.GetString(3419392))
                _menuItems(ConstantTable2.ConstantHashValue(272)) = _sub.FormatPlain(StringTable.GetString(3329808))
                _menuItems(ConstantTable2.ConstantHashValue(25)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(3), StringTable.GetString(3329797), StringTable.GetString(3329907), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                _menuItems(ConstantTable2.ConstantHashValue(24)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(4), StringTable.GetString(3329896), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                _menuItems(ConstantTable2.ConstantHashValue(273)) = _sub.FormatPlain(StringTable.GetString(3329882))
                _menuItems(ConstantTable2.ConstantHashValue(8)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(88), StringTable.GetString(3423199), StringTable.GetString(3420858), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(3125))
                _menuItems(ConstantTable2.ConstantHashValue(282)) = _sub.FormatPlain(StringTable.GetString(3358656))
                _menuItems(ConstantTable2.ConstantHashValue(28)) = _sub.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(12))
                _menuItems(ConstantTable2.ConstantHashValue(298)) = _sub.FormatWithCount(StringTable.GetString(3411695), ConstantTable2.ConstantHashValue(1562))
                _menuItems(ConstantTable2.ConstantHashValue(2)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(92), StringTable.GetString(3411797), StringTable.GetString(3329903), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(5205))
                _menuItems(ConstantTable2.ConstantHashValue(295)) = _sub.FormatRaw(StringTable.GetString(3411927))
                _menuItems(ConstantTable2.ConstantHashValue(15)) = _sub.BuildFullButtonSize(ConstantTable2.ConstantHashValue(213), StringTable.GetString(3409925), StringTable.GetString(3410110), ConstantTable2.ConstantHashValue(338))
                _menuItems(ConstantTable2.ConstantHashValue(12)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(631), StringTable.GetString(3410229), StringTable.GetString(3410250), ConstantTable2.ConstantHashValue(332), ConstantTable2.ConstantHashValue(1935))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(4)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(203), StringTable.GetString(3410515), StringTable.GetString(3348005), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(5201))
                _sub.EndRow()
                _menuItems(ConstantTable2.ConstantHashValue(287)) = _sub.FormatRaw(StringTable.GetString(3410805))
                _menuItems(ConstantTable2.ConstantHashValue(7)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(631), StringTable.GetString(3410916), StringTable.GetString(3421487), ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(3393))
                ' This passes the same arguments as the slot ConstantHashValue(105) item on screen
                ' ConstantHashValue(135) + 4, but through BuildRangeButton, without the inset
                ' position.
                _menuItems(ConstantTable2.ConstantHashValue(105)) = _sub.BuildRangeButton(ConstantTable2.ConstantHashValue(648), StringTable.GetString(3409195), StringTable.GetString(3358440), ConstantTable2.ConstantHashValue(142), ConstantTable2.ConstantHashValue(5202))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(304)) = _sub.FormatPlain(StringTable.GetString(3357146))
                _menuItems(ConstantTable2.ConstantHashValue(3)) = _sub.BuildLabelTextBasic(StringTable.GetString(3357234), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                _menuItems(ConstantTable2.ConstantHashValue(30)) = _sub.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                _sub.BeginRow()
                _menuItems(ConstantTable2.ConstantHashValue(109)) = _sub.BuildSubPanel()
                _sub.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), _menuItems, _sub)
                _menuItems(ConstantTable2.ConstantHashValue(11)) = _sub.BuildLabelA()
                _menuItems(ConstantTable2.ConstantHashValue(98)) = _sub.BuildLabelC()
                _menuItems(ConstantTable2.ConstantHashValue(297)) = _sub.FormatDefault()
                _menuItems(ConstantTable2.ConstantHashValue(27)) = _sub.BuildLabelB()
                _menuItems(ConstantTable2.ConstantHashValue(136)) = _sub.TextHeadingC()
                _menuItems(ConstantTable2.ConstantHashValue(65)) = _sub.MakeTitle(StringTable.GetString(3438559), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(41)) = _sub.MakeTitle(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(120)) = _sub.MakeTitle(StringTable.GetString(3409573), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(116)) = _sub.MakeTitle(StringTable.GetString(3409699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Screens ConstantHashValue(1537) and ConstantHashValue(2352) share the 3415742
                ' string id with the footer at slot ConstantHashValue(249) and the button at slot
                ' ConstantHashValue(55). This screen builds all three.
                _menuItems(ConstantTable2.ConstantHashValue(107)) = _sub.MakeTitle(StringTable.GetString(3415742), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(307)) = _sub.FormatPlain(StringTable.GetString(3343256))
                _menuItems(ConstantTable2.ConstantHashValue(48)) = _sub.BuildSpacedButtonSimple(ConstantTable2.ConstantHashValue(12), StringTable.GetString(3343241), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(664), _menuItems, _sub, ConstantTable2.ConstantHashValue(85))
                _sub.SetOffsets(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                _menuItems(ConstantTable2.ConstantHashValue(64)) = _sub.TextHeadingE()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(206))
                _menuItems(ConstantTable2.ConstantHashValue(356)) = _sub.MakeFooter(StringTable.GetString(3329797), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(198)) = _sub.MakeFooter(StringTable.GetString(3329896), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(199)) = _sub.MakeFooter(StringTable.GetString(3409573), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(221)) = _sub.MakeFooter(StringTable.GetString(3409699), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(249)) = _sub.MakeFooter(StringTable.GetString(3415742), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                _menuItems(ConstantTable2.ConstantHashValue(121)) = _sub.FormatPlain(StringTable.GetString(3343348))
                _sub.SavePage()
                _sub.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(85)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3407949), StringTable.GetString(3349543))
                _menuItems(ConstantTable2.ConstantHashValue(115)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349617), StringTable.GetString(3423199))
                _menuItems(ConstantTable2.ConstantHashValue(58)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349506), StringTable.GetString(3329896))
                _menuItems(ConstantTable2.ConstantHashValue(51)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3349523), StringTable.GetString(3329797))
                _sub.RestorePage()
                _sub.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                _menuItems(ConstantTable2.ConstantHashValue(57)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3408586), StringTable.GetString(3408807))
                _menuItems(ConstantTable2.ConstantHashValue(56)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3423881), StringTable.GetString(3415379))
                _menuItems(ConstantTable2.ConstantHashValue(60)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415491), StringTable.GetString(3409699))
                ' Slot ConstantHashValue(55) is assigned again on this screen, with the same ids
                ' as on ConstantHashValue(135) + 4.
                _menuItems(ConstantTable2.ConstantHashValue(55)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415618), StringTable.GetString(3415742))
                ' This is the last assignment on this path. The caller receives the filled array,
                ' _length and _labelName through the ByRef arguments. _sub itself is never
                ' reassigned in this method.
                _menuItems(ConstantTable2.ConstantHashValue(54)) = _sub.BuildFullButtonBasic(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3415685), StringTable.GetString(3415913))

        End Select
    End Sub

End Module
