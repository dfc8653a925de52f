Imports PASS_2025.Enums

''' <summary>
''' Fills the entry list and sets up the panel for one screen out of a fixed set. Every screen this
''' routine knows is one Case of the Select below, and each Case builds its whole screen from
''' scratch.
''' </summary>
Module ControlLayoutBuilder3
    ''' <summary>
    ''' On a recognised screen number, screenTitle, itemCount and items are all replaced, and panel
    ''' is driven through a fixed sequence of layout calls. The Select has no Case Else, so on any
    ''' other number none of the ByRef outputs is touched and the caller keeps whatever it passed
    ''' in. screenNumber itself is never written. panel is passed ByRef, so if PanelState is a
    ''' structure, the calls below act on the caller's copy rather than a local one.
    ''' </summary>
    Sub BuildControlLayout(ByRef screenNumber As Integer, ByRef screenTitle As String, ByRef itemCount As Integer, ByRef items As String(), ByRef panel As PanelLayoutHelper.PanelState)
        ' The part variables are shared by the whole routine, but only case 2 uses them. It
        ' reloads the parts it needs before each join, so no value carries over from one join to
        ' the next.
        Dim part1 As String, part2 As String, part3 As String
        ' All six part variables are Strings that start as Nothing. Each join in case 2 reads only
        ' parts that case 2 assigned just before it, so no join ever reads an unassigned part.
        Dim part4 As String, part5 As String, part6 As String
        ' combined receives three joins in case 2. Each result goes to exactly one entry before
        ' the next join replaces it: slot ConstantHashValue(1), then the first list button, then
        ' the second list button. Moving a join below its consumer would hand that entry the
        ' previous text.
        Dim combined As String
        ' Only case 2 uses this. Only its anll member is assigned before it is handed on; every
        ' other member keeps the value the declaration gives it.
        Dim metrics As PanelLayoutHelper.LayoutMetrics

        ' The screen number is taken relative to a base value from the table, so the cases are
        ' offsets 0 to 9 from that base. A number below the base gives a negative offset and
        ' matches no Case, the same as an offset above 9.
        Select Case screenNumber - ConstantTable2.ConstantHashValue(1081)
            ' The Select expression is evaluated once per call, so ConstantHashValue(1081) is read
            ' a single time. If that base were 100, screenNumber 100 would land here, 101 in case
            ' 1 and 109 in case 9, while 99 or 110 would match nothing.
            Case 0
                ' Every case sets this same title text. The screens differ in their entries, not
                ' in their title.
                screenTitle = StringTable.GetString(89267)
                ' Three sizes are used across the cases: this one for cases 0, 1, 3, 5, 7 and 9, a
                ' second for cases 4, 6 and 8, and a third for case 2. Every index a case writes
                ' must fall inside the array it allocates; otherwise VB raises
                ' IndexOutOfRangeException.
                itemCount = ConstantTable2.ConstantHashValue(158)
                ' New String(n) {} gives upper bound n, so the array has itemCount +
                ' ConstantHashValue(1) slots, indexed from 0. For example, itemCount 40 plus an
                ' added 2 gives upper bound 41 and 42 slots, 0 through 41. A slot that no call
                ' fills stays Nothing. The array is new on every call and replaces the caller's
                ' reference, so no entry from an earlier screen survives in it.
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The last argument is a Boolean built by comparing a table value with zero, not a
                ' literal. Every flag argument in this routine is built with that same comparison.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Slot ConstantHashValue(1) is filled before the ButtonSetLoader calls below,
                ' which all receive this same array. Cases 0 and 1 build this entry with identical
                ' arguments.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1064), panel.ComposeText(StringTable.GetString(110326), ""), ConstantTable2.ConstantHashValue(116))
                ' The loader calls run in this fixed order against one shared array and one panel.
                ' If two of them write the same slot, the later write is what remains.
                ButtonSetLoader.FillSummaryFields(ConstantTable2.ConstantHashValue(1), items, panel)
                ' FillButtonLabels receives ConstantHashValue(15) in both cases 0 and 1, so this
                ' call is the same on both screens.
                ButtonSetLoader.FillButtonLabels(ConstantTable2.ConstantHashValue(15), items, panel)
                ' FillRangeLabels gets ConstantHashValue(1), the same table value that
                ' FillSummaryFields received two calls earlier. Case 1 passes it identically.
                ButtonSetLoader.FillRangeLabels(ConstantTable2.ConstantHashValue(1), items, panel)
                ' FillDialogEntries takes ConstantHashValue(7) in both cases 0 and 1.
                ButtonSetLoader.FillDialogEntries(ConstantTable2.ConstantHashValue(7), items, panel)
                ' Here and for FillFooterField, -1 is passed as a literal rather than read from
                ' the table like the other arguments. Case 1 does the same.
                ButtonSetLoader.FillStatusRanges(-1, items, panel)
                ' FillButtonSet at the end of this case receives the same argument as
                ' FillToolbarLayout. Case 1 keeps the same pairing with a different value, so the
                ' two change together.
                ButtonSetLoader.FillToolbarLayout(ConstantTable2.ConstantHashValue(64), items, panel)
                ' FillFooterField runs after FillToolbarLayout and before FillDefaultEntries in
                ' both cases 0 and 1, so its writes are in place before the remaining loaders run.
                ButtonSetLoader.FillFooterField(-1, items, panel)
                ' Passed ConstantHashValue(0) in both cases 0 and 1. FillErrorMessages gets the
                ' same table value as its first argument two calls later.
                ButtonSetLoader.FillDefaultEntries(ConstantTable2.ConstantHashValue(0), items, panel)
                ' FillSectionEntries and LoadButtons take the same argument around FillErrorMessages.
                ' Case 1 follows the same pattern with its own value.
                ButtonSetLoader.FillSectionEntries(ConstantTable2.ConstantHashValue(26), items, panel)
                ' FillErrorMessages is the only loader here that takes two table values. The
                ' first, ConstantHashValue(0), is common to cases 0 and 1; only the second
                ' changes, ConstantHashValue(1082) here against ConstantHashValue(1083) in case 1.
                ButtonSetLoader.FillErrorMessages(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1082), items, panel)
                ' LoadButtons comes after FillErrorMessages and before FillButtonSet in both
                ' cases, so it runs on items and panel as FillErrorMessages left them.
                ButtonSetLoader.LoadButtons(ConstantTable2.ConstantHashValue(26), items, panel)
                ' FillButtonSet is the last call of case 0. Whatever it leaves in items and panel
                ' is what the caller receives.
                ButtonSetLoader.FillButtonSet(ConstantTable2.ConstantHashValue(64), items, panel)

            ' Case 1 repeats case 0 with four differences. It calls BeginPage instead of
            ' SetPageVisibility, passes another value to FillToolbarLayout and FillButtonSet,
            ' another value to FillSectionEntries and LoadButtons, and another second argument to FillErrorMessages.
            Case 1
                screenTitle = StringTable.GetString(89267)
                ' Same size entry as case 0, ConstantHashValue(158), so the two screens allocate
                ' arrays of equal length even though several loaders get different arguments.
                itemCount = ConstantTable2.ConstantHashValue(158)
                ' For case 1 the top index is ConstantHashValue(158) + ConstantHashValue(1) - 1.
                ' That is the same bound case 0 gets, so both screens can write the same range of
                ' slots.
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The second argument is the same table value in every BeginPage call in this routine.
                ' Only the first and third vary from screen to screen.
                panel.BeginPage(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(629), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Written after BeginPage, whereas case 0 writes it after SetPageVisibility. The
                ' arguments match case 0, but the entry is built against the panel as BeginPage
                ' leaves it.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1064), panel.ComposeText(StringTable.GetString(110326), ""), ConstantTable2.ConstantHashValue(116))
                ' From here on, FillSummaryFields, FillButtonLabels, FillRangeLabels,
                ' FillDialogEntries, FillStatusRanges, FillFooterField and FillDefaultEntries get
                ' exactly case 0's arguments, in case 0's order.
                ButtonSetLoader.FillSummaryFields(ConstantTable2.ConstantHashValue(1), items, panel)
                ButtonSetLoader.FillButtonLabels(ConstantTable2.ConstantHashValue(15), items, panel)
                ButtonSetLoader.FillRangeLabels(ConstantTable2.ConstantHashValue(1), items, panel)
                ButtonSetLoader.FillDialogEntries(ConstantTable2.ConstantHashValue(7), items, panel)
                ButtonSetLoader.FillStatusRanges(-1, items, panel)
                ' ConstantHashValue(121) replaces case 0's ConstantHashValue(64). FillButtonSet at
                ' the end of this case must receive the same value.
                ButtonSetLoader.FillToolbarLayout(ConstantTable2.ConstantHashValue(121), items, panel)
                ButtonSetLoader.FillFooterField(-1, items, panel)
                ButtonSetLoader.FillDefaultEntries(ConstantTable2.ConstantHashValue(0), items, panel)
                ' ConstantHashValue(68) replaces case 0's ConstantHashValue(26). LoadButtons two
                ' calls later takes the same value.
                ButtonSetLoader.FillSectionEntries(ConstantTable2.ConstantHashValue(68), items, panel)
                ' The first argument stays ConstantHashValue(0), as in case 0. Only the second,
                ' ConstantHashValue(1083), differs from case 0's ConstantHashValue(1082).
                ButtonSetLoader.FillErrorMessages(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1083), items, panel)
                ' LoadButtons repeats the ConstantHashValue(68) given to FillSectionEntries.
                ' Changing one without the other breaks the pairing that case 0 also keeps.
                ButtonSetLoader.LoadButtons(ConstantTable2.ConstantHashValue(68), items, panel)
                ' Last call of case 1. It repeats the ConstantHashValue(121) given to
                ' FillToolbarLayout.
                ButtonSetLoader.FillButtonSet(ConstantTable2.ConstantHashValue(121), items, panel)

            ' Case 2 builds its entries directly instead of through ButtonSetLoader, and sizes the
            ' array with its own table value. It is the only case that uses the part variables,
            ' metrics, LayoutWithStyle, LayoutGridB and BackupPage/RestoreBackup.
            Case 2
                screenTitle = StringTable.GetString(89267)
                ' Only case 2 sizes its array with ConstantHashValue(739). The same table value is
                ' later used as the slot index of one footer row, so that write stays inside the
                ' array only while ConstantHashValue(1) adds at least one slot beyond itemCount.
                itemCount = ConstantTable2.ConstantHashValue(739)
                ' The top index is ConstantHashValue(739) + ConstantHashValue(1) - 1. Every slot
                ' index written below in this case must stay at or under that bound.
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Case 2 opens with SetPageVisibility like case 0 but passes
                ' ConstantHashValue(158) first. The second value, ConstantHashValue(160), is the
                ' one case 0 and every BeginPage call pass. SetPageVisibility runs again later in
                ' this case, after LayoutGridB.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The pieces appear in the joined text in the order the join lists them, not in
                ' the order of their variable numbers.
                part1 = StringTable.GetString(111910)
                part2 = StringTable.GetString(102090)
                part3 = StringTable.GetString(102186)
                part4 = StringTable.GetString(126097)
                ' part5 is read by the first join and, after it is reloaded for the second list,
                ' by the five-piece join further down.
                part5 = StringTable.GetString(126180)
                ' part6 is assigned only here, and the first join below is its only reader.
                part6 = StringTable.GetString(126267)
                ' The join takes part6, part5 and part1, in that order. The same table string goes
                ' between every pair of pieces in each join in this case: two copies for three
                ' pieces, three for four, four for five.
                combined = part6 & StringTable.GetString(110388) & part5 & StringTable.GetString(110388) & part1
                ' The joined text goes through ComposeText with an empty second argument, the same way
                ' single texts do in the other cases. Strings are immutable, so reloading the part
                ' variables below does not change this entry.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1084), panel.ComposeText(combined, ""), ConstantTable2.ConstantHashValue(137))
                ' The two BuildLabelPositioned entries differ only in text and third argument. The same
                ' alternation of third arguments appears in every case that uses BuildLabelPositioned.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(126235), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Besides the text, this label's second argument, ConstantHashValue(155), is used
                ' only in case 2. Cases 3 and 4 pass ConstantHashValue(165) there, and cases 5 to
                ' 9 pass textColumn.
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(126210), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slot ConstantHashValue(107) is written only here in the whole routine.
                items(ConstantTable2.ConstantHashValue(107)) = panel.FormatPlain(StringTable.GetString(124204))
                ' The empty sixth argument matches the slot ConstantHashValue(6) typed buttons of
                ' cases 3 to 8. The last value, ConstantHashValue(728), is the same table entry
                ' passed first to LayoutColumns for the second title group and the second footer
                ' group.
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(124596), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1085), ConstantTable2.ConstantHashValue(1086), "", ConstantTable2.ConstantHashValue(728))
                ' Every case from 2 to 9 writes this same text to slot ConstantHashValue(23).
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                ' Only case 2 puts this text in slot ConstantHashValue(21). Cases 3 to 9 use that
                ' slot for their second footer row and use text 124746 as the second text of their
                ' first closing button.
                items(ConstantTable2.ConstantHashValue(21)) = panel.FormatPlain(StringTable.GetString(124746))
                ' Cases 3 to 9 write this same text, but to slot ConstantHashValue(35) instead of
                ' ConstantHashValue(272).
                items(ConstantTable2.ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(124736))
                ' These two range buttons reuse the texts that the first two column titles and
                ' footer rows below are built from.
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' In cases 3 to 9 this type-4 button keeps its title and fourth value but moves to
                ' slot ConstantHashValue(24) and ends with ConstantHashValue(176). Cases 5 to 8
                ' also change its second text. Slot ConstantHashValue(25) then takes the type-3
                ' button.
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(1087))
                ' Cases 3 to 9 write this text to slot ConstantHashValue(36) instead.
                items(ConstantTable2.ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(98344))
                ' part1 to part4 are overwritten here. The first joined text has already been
                ' consumed by the entry in slot ConstantHashValue(1).
                part1 = StringTable.GetString(98343)
                ' Texts 98343, 98408, 98396 and 102152 become, in that order, the four pieces of
                ' the text handed to the first list button.
                part2 = StringTable.GetString(98408)
                part3 = StringTable.GetString(98396)
                part4 = StringTable.GetString(102152)
                ' Four pieces in numbered order with three separators between them.
                combined = part1 & StringTable.GetString(110388) & part2 & StringTable.GetString(110388) & part3 & StringTable.GetString(110388) & part4
                ' The label argument is a table string prefixed to the joined text. The second
                ' list button further down uses the same prefix, type and last value, so the two
                ' lists are built the same way.
                items(ConstantTable2.ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(102256), StringTable.GetString(110545) & combined, ConstantTable2.ConstantHashValue(264))
                ' This range button and the two after it share type, second text and fourth value,
                ' and differ only in title and last value. The range button three entries further
                ' down has the same shape.
                items(ConstantTable2.ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(102334), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                ' Its title, 110534, is also the second text of the third closing button in the
                ' first column further down. Renaming one without the other splits that shared
                ' text.
                items(ConstantTable2.ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(110534), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                ' Its title, 109500, is also the second text of the fourth closing button in the
                ' first column.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(109500), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Its title, 100360, is reused as the second text of the fifth closing button in
                ' the first column.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(100360), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                ' Type ConstantHashValue(88) occurs nowhere else in this routine.
                items(ConstantTable2.ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(100488), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                ' Type ConstantHashValue(648) appears only in this button and its twin in the
                ' second list. Both pair it with the fourth value ConstantHashValue(649).
                items(ConstantTable2.ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(100556), StringTable.GetString(100660), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' Five pieces for the second list, joined the same way as the first, which gives
                ' four separators.
                part1 = StringTable.GetString(100651)
                ' The second list's five pieces overwrite part1 to part5. The first list's pieces
                ' are no longer needed once combined has been consumed by the first list button.
                part2 = StringTable.GetString(100631)
                part3 = StringTable.GetString(100693)
                part4 = StringTable.GetString(110298)
                part5 = StringTable.GetString(110277)
                combined = part1 & StringTable.GetString(110388) & part2 & StringTable.GetString(110388) & part3 & StringTable.GetString(110388) & part4 & StringTable.GetString(110388) & part5
                ' Same prefix and last value as the first list button; only its second text and
                ' the joined pieces differ.
                items(ConstantTable2.ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(110363), StringTable.GetString(110545) & combined, ConstantTable2.ConstantHashValue(264))
                ' These two entries repeat, argument for argument, the second and third range
                ' buttons of the first list, stored in different slots. Changing one pair without
                ' the other makes the two lists disagree.
                items(ConstantTable2.ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(110534), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                items(ConstantTable2.ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(109500), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Matches the range button of this type in the first list except for its title and
                ' last value.
                items(ConstantTable2.ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                ' Identical to the earlier range button of this type except for its last value.
                items(ConstantTable2.ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(100556), StringTable.GetString(100660), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Cases 3 to 9 write this text to slot ConstantHashValue(190) instead.
                items(ConstantTable2.ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(98675))
                ' This text goes through FormatRaw rather than FormatPlain. Case 2 has three
                ' FormatRaw entries, each for a single table text.
                items(ConstantTable2.ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetString(98705))
                ' Slot ConstantHashValue(8) holds a range button in every case from 2 to 9, but
                ' only case 2 puts a type ConstantHashValue(158) button there. Case 9 builds its
                ' type-158 button into slot ConstantHashValue(104).
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(98879), StringTable.GetString(98818), ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(1088))
                ' Slot ConstantHashValue(24) holds this type-117 button only in case 2. Cases 3 to
                ' 9 use the slot for the type-4 button, and case 9 puts its type-117 button in
                ' slot ConstantHashValue(6).
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(117), _RangeType), StringTable.GetString(98940), StringTable.GetString(99126), ConstantTable2.ConstantHashValue(962), ConstantTable2.ConstantHashValue(1089))
                ' Slot ConstantHashValue(299) is written only here.
                items(ConstantTable2.ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetString(104731))
                ' The title text of this range button is reused as the second text of the
                ' full-size button built between Indent and Unindent just below.
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(104790), StringTable.GetString(126029), ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(1090))
                ' A single entry is built between Indent and Unindent, so it sees the panel after the
                ' first call and before the second.
                panel.Indent()
                ' Unlike the two list buttons, which prefix a table string to a joined text, this
                ' full-size button takes a single table text as its second text and ends with
                ' ConstantHashValue(420).
                items(ConstantTable2.ConstantHashValue(654)) = panel.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(126137), StringTable.GetString(104790), ConstantTable2.ConstantHashValue(420))
                ' Closes the bracket opened by the Indent above before the index label on the next
                ' line is built.
                panel.Unindent()
                ' BuildLabelForIndex takes ConstantHashValue(15) here and in case 4. Every other
                ' call in this routine passes the slot that a BuildLabelA fills.
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(15))
                ' Slot ConstantHashValue(678) gets a plain label here. Cases 5, 7 and 9 use that
                ' slot for a FormatPlain text.
                items(ConstantTable2.ConstantHashValue(678)) = panel.BuildLabelPlain(StringTable.GetString(99950))
                ' The third and last FormatRaw entry of case 2.
                items(ConstantTable2.ConstantHashValue(180)) = panel.FormatRaw(StringTable.GetString(100027))
                ' Cases 3, 5, 7 and 9 also use tool button type ConstantHashValue(8), but keep it
                ' in slot ConstantHashValue(191) and use slot ConstantHashValue(173) for a range
                ' button.
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' Slot ConstantHashValue(16) holds this range button only in case 2; cases 3 to 9
                ' use it as the BuildLabelA slot. Its fourth value, ConstantHashValue(125), is the
                ' same as that of the slot ConstantHashValue(7) button.
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(100156), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(125), ConstantTable2.ConstantHashValue(1091))
                ' The second value, ConstantHashValue(206), matches every other MoveTo before the
                ' label block. Unlike cases 3 to 9, the first value here, ConstantHashValue(245),
                ' differs from the ConstantHashValue(206) that SetMargins gets before the footer
                ' rows.
                panel.MoveTo(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                ' Cases 3 to 9 write this same text to slot ConstantHashValue(28).
                items(ConstantTable2.ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(100125))
                ' Every case from 2 to 9 writes this same label, argument for argument, to slot
                ' ConstantHashValue(3).
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The index given to BuildLabelForIndex is the slot that BuildLabelA fills two steps
                ' further on; both use ConstantHashValue(109) here. Every case keeps these two
                ' equal, so they change together.
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' BuildLabelA runs between Indent and Unindent, the same bracketing every case uses for this
                ' slot.
                panel.Indent()
                ' Case 2 puts BuildLabelA in slot ConstantHashValue(109). Cases 3, 5, 7 and 9 use
                ' that slot for a title row instead.
                items(ConstantTable2.ConstantHashValue(109)) = panel.BuildLabelA()
                ' After this Unindent, the second BuildLabelA, for slot ConstantHashValue(11), is
                ' built outside the bracket.
                panel.Unindent()
                metrics.anll = ConstantTable2.ConstantHashValue(338)
                ' LayoutWithStyle runs with only the entries written up to this point. The five
                ' entries after it are written once it has returned.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(1), metrics, items, panel)
                ' Case 2's second BuildLabelA, built outside any Indent. Cases 3 to 9 put their
                ' unbracketed BuildLabelA in slot ConstantHashValue(208), and slot
                ' ConstantHashValue(11) there holds a closing button.
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildLabelA()
                ' Case 2 puts BuildLabelC in slot ConstantHashValue(98). Cases 3 to 9 use slot
                ' ConstantHashValue(209) for it and write a title row into slot
                ' ConstantHashValue(98).
                items(ConstantTable2.ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault lands in slot ConstantHashValue(471) here and in slot
                ' ConstantHashValue(158) in cases 3 to 9.
                items(ConstantTable2.ConstantHashValue(471)) = panel.FormatDefault()
                ' BuildLabelB goes to slot ConstantHashValue(27) in every case from 2 to 9.
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                ' TextHeadingC sits in slot ConstantHashValue(136) here and in slot
                ' ConstantHashValue(105) in cases 3 to 9.
                items(ConstantTable2.ConstantHashValue(136)) = panel.TextHeadingC()
                ' The column titles are laid out in three groups, each a run of MakeTitle calls
                ' after its own layout step: SetMargins for the first group, then RestorePage
                ' followed by LayoutColumns for each later group. One SavePage serves all three
                ' groups.
                panel.SavePage()
                ' The footer block later calls SetMargins with the same ConstantHashValue(206)
                ' pair, so the first title group and the first footer group start from equal
                ' margins.
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' Every MakeTitle call in this routine has the same arguments apart from the text
                ' and the slot. MakeFooter calls differ from them only in the fourth argument.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 111818 is also the title of the type-4 range button and the second text of
                ' the first button in the second closing column.
                items(ConstantTable2.ConstantHashValue(528)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Each title of this first group recurs, in the same order, as a footer row in the
                ' footer's first group.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111929), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' BackupPage runs after the first title group and before the first RestorePage.
                ' Its counterpart, RestoreBackup, runs only once the last group is done.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                ' This RestorePage and the later one before the third group both answer the single
                ' SavePage above. No SavePage runs in between.
                panel.RestorePage()
                ' The first LayoutColumns values are the same for the title block and the footer
                ' block. The values for the following group differ between the two blocks.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(206))
                ' Text 102362 opens the second title group, and the footer's second group also
                ' opens with it.
                items(ConstantTable2.ConstantHashValue(773)) = panel.MakeTitle(StringTable.GetString(102362), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 101087 reappears in the footer in the same position of its second group.
                items(ConstantTable2.ConstantHashValue(274)) = panel.MakeTitle(StringTable.GetString(101087), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 101217 closes the second title group, but in the footer it moves to the
                ' third group. That is why the footer's second group is one row shorter.
                items(ConstantTable2.ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(101217), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Second RestorePage of the title block, against the same SavePage.
                panel.RestorePage()
                ' The third title group's LayoutColumns takes ConstantHashValue(1092) and
                ' ConstantHashValue(137), with the ConstantHashValue(206) that every title and
                ' footer LayoutColumns call passes last.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(1092), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                ' Texts 100210 and 100195 appear only as titles. No footer row uses either.
                items(ConstantTable2.ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(100210), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(100195), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' RestoreBackup takes the same flag expression as BackupPage, and the two bracket
                ' both RestorePage calls of the title block.
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                ' The spaced button and LayoutGridB come after all title rows and before any
                ' footer row. LayoutGridB therefore runs without the footer rows or closing
                ' buttons in the array.
                items(ConstantTable2.ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(100179))
                ' Cases 3 to 9 build slot ConstantHashValue(48) with BuildSpacedButtonSimple
                ' instead. They keep this type, the text 100247 and the values
                ' ConstantHashValue(187), ConstantHashValue(0) and ConstantHashValue(141). Only
                ' case 2 adds the title text 100273 through BuildFullButtonHeight.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100273), StringTable.GetString(100247), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutGridB receives ConstantHashValue(1093) as its key, then
                ' ConstantHashValue(85) and ConstantHashValue(1) after the panel.
                ' ConstantHashValue(85) is also the last argument LayoutPanel gets in cases 3 to
                ' 9.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(1093), items, panel, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' This second SetPageVisibility passes ConstantHashValue(218) and
                ' ConstantHashValue(85), the same pair that MoveTo receives right after
                ' LayoutPanel in cases 3 to 9.
                panel.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                ' TextHeadingE fills slot ConstantHashValue(64) in every case from 2 to 9. Each
                ' time it comes after the layout step and the call that follows it, just before
                ' the footer block's SavePage.
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' A second SavePage opens the footer block, as one opened the title block.
                panel.SavePage()
                ' Same margins as the title block's first group: ConstantHashValue(206) twice.
                panel.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                ' Footer rows are grouped the same way as the title rows, but here they are not an
                ' exact copy of the title list. The last group has a different second text, and
                ' the split between the second and third groups differs.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 2 puts its first footer group in slots ConstantHashValue(41),
                ' ConstantHashValue(42) and ConstantHashValue(43). Cases 3 to 9 use
                ' ConstantHashValue(41), ConstantHashValue(21) and ConstantHashValue(47) for their
                ' first three footers.
                items(ConstantTable2.ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(111929), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' BackupPage again comes before the first RestorePage of its block, as in the
                ' title block.
                panel.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                ' RestorePage against the footer block's own SavePage.
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(206))
                ' This slot index is the table value that sized the array at the start of the
                ' case. The write stays in range only while ConstantHashValue(1) is at least one:
                ' with itemCount 50 and an added 1, the top index is 50 and slot 50 fits, but with
                ' an added 0 it would not.
                items(ConstantTable2.ConstantHashValue(739)) = panel.MakeFooter(StringTable.GetString(102362), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' After text 101087 the footer's second group ends, one row shorter than the title
                ' block's second group.
                items(ConstantTable2.ConstantHashValue(301)) = panel.MakeFooter(StringTable.GetString(101087), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Second RestorePage of the footer block, again against its one SavePage.
                panel.RestorePage()
                ' The third footer group uses ConstantHashValue(765) and ConstantHashValue(173),
                ' not the title block's ConstantHashValue(1092) and ConstantHashValue(137).
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(206))
                ' Slot ConstantHashValue(474) gets the footer for the text that the title block
                ' stored in slot ConstantHashValue(472).
                items(ConstantTable2.ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(101217), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 101195 appears only here, as a footer row with no title counterpart.
                items(ConstantTable2.ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(101195), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' RestoreBackup closes the footer block's BackupPage before the closing buttons
                ' begin.
                panel.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                ' The closing buttons are built in two columns of six, all of the same button
                ' type. SavePage and SetMargins set up the first column; RestorePage and
                ' LayoutColumns set up the second.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                ' Third SavePage of case 2, for the closing buttons. Unlike the title and footer
                ' blocks, no BackupPage or RestoreBackup surrounds this one.
                panel.SavePage()
                ' Only case 2's closing buttons use margins ConstantHashValue(141) and
                ' ConstantHashValue(309); cases 3 to 9 use ConstantHashValue(146) and
                ' ConstantHashValue(149). The second value reappears as the last LayoutColumns
                ' argument before the second column.
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                ' Every closing button in case 2 is built with BuildFullButtonBasic, type
                ' ConstantHashValue(7) and two table texts, with no size values.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(99272), StringTable.GetString(105476))
                items(ConstantTable2.ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(105636), StringTable.GetString(105782))
                ' Its second text, 110534, is the title of the range buttons in slots
                ' ConstantHashValue(13) and ConstantHashValue(398).
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(105761), StringTable.GetString(110534))
                ' Its second text, 109500, is the title of the range buttons in slots
                ' ConstantHashValue(14) and ConstantHashValue(520).
                items(ConstantTable2.ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100794), StringTable.GetString(109500))
                ' Its second text, 100360, is the title of the type ConstantHashValue(644) range
                ' button in slot ConstantHashValue(17).
                items(ConstantTable2.ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100862), StringTable.GetString(100360))
                items(ConstantTable2.ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100826), StringTable.GetString(100967))
                ' RestorePage and then LayoutColumns start the second column, the same sequence
                ' the title and footer groups use.
                panel.RestorePage()
                ' The middle value, ConstantHashValue(146), is the one that cases 3 and 5 to 9
                ' pass when they start their second closing column.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(309))
                ' Its second text, 111818, is also the title of the type-4 range button and of the
                ' second title row.
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(101019), StringTable.GetString(111818))
                ' Its second text, 109466, is also the title of the type-3 range button, of the
                ' first title row and of the first footer row.
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(124800), StringTable.GetString(109466))
                ' Its second text, 131065, reappears in case 9 as the title of the second button
                ' in that case's second closing column.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(130956), StringTable.GetString(131065))
                ' Its second text, 127599, reappears in case 9 as the title of the first button in
                ' that case's second closing column.
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(131050), StringTable.GetString(127599))
                ' Text 127814 is also the title of the second-column button in slot
                ' ConstantHashValue(85) in cases 3, 5, 7 and 9.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(127704), StringTable.GetString(127814))
                ' Last entry of case 2. In cases 6 and 8, slot ConstantHashValue(56) instead opens
                ' the second closing column.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(118510), StringTable.GetString(118482))

            ' Cases 3 to 9 share one shape: header texts, value and range buttons, a labelled
            ' index slot, a block of column titles, LayoutPanel, a matching block of footer rows,
            ' and two columns of closing buttons. Each case differs in its own texts and values.
            Case 3
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(158)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The first and third BeginPage arguments vary from case to case; the second is always
                ' the same value.
                panel.BeginPage(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                ' In cases 3 to 9, FormatCellRange gets the same first, second and last values.
                ' Only the third differs: one value in cases 3 to 5, another in cases 6 to 9.
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                ' Cases 3 and 4 both pass ConstantHashValue(165) as the second argument. Slots
                ' ConstantHashValue(164) and ConstantHashValue(166) hold this label pair in every
                ' case from 2 to 9.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(117188), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(117319), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Cases 3 to 8 write this text to slot ConstantHashValue(40). Case 9 has no entry
                ' in that slot.
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(117420))
                ' Cases 3 and 4 share title 117502, cases 5 and 7 share 157007, and cases 6 and 8
                ' share 150400. The last value is ConstantHashValue(306) in cases 3, 5 and 7,
                ' ConstantHashValue(659) in case 4 and ConstantHashValue(353) in cases 6 and 8.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117502), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(167), ConstantTable2.ConstantHashValue(1095), "", ConstantTable2.ConstantHashValue(306))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                ' This type-3 button is identical in every case from 3 to 9 and matches case 2's
                ' button in slot ConstantHashValue(4).
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' Cases 3, 4 and 9 pass second text 98366. Cases 5 to 8 pass 149697 with the other
                ' arguments unchanged.
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                ' These two typed buttons share a type and title and differ in their two values,
                ' their ComposeText text and their last value. The same pair appears in every case from 3
                ' to 9.
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                ' Two slots get the same range button, argument for argument. The pair recurs in
                ' every case from 3 to 9, sometimes in the other order, so keep both entries in
                ' step.
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                ' Cases 3 and 4 put text 115715 in slot ConstantHashValue(39). Cases 5 to 9 use
                ' 160947 there and add a second FormatRaw entry in slot ConstantHashValue(34).
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(115715))
                ' Same pattern again: two slots with identical range buttons, kept in step.
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                ' Its second text, 115992, is shared with the two buttons above. Cases 6 and 8
                ' switch all three to 147794 and keep the rest.
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                ' Slot ConstantHashValue(113) holds this type-360 button only in cases 3, 5, 7 and
                ' 9. Cases 4, 6 and 8 have no entry there.
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), _RangeType), StringTable.GetString(116167), StringTable.GetString(116462), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1096))
                ' Cases 3 and 4 use 116440 here. Cases 5 to 9 use 157429 and follow it with a
                ' FormatRaw entry in slot ConstantHashValue(38).
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(116440))
                ' Built before the first Indent, with text 116631. The label after it and the
                ' range buttons in slots ConstantHashValue(14) and ConstantHashValue(810) use the
                ' same text.
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                ' Indent is called twice before the single Unindent below. The two height labels are
                ' built after both calls.
                panel.Indent()
                ' Same text as the label above, but built after one Indent call and before the
                ' second.
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                ' The height argument is CurrentHeight + RowSpacing, read from the panel at call time, after the
                ' Indent calls above. Both labels take the same sum.
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                ' Another pair of slots holding identical range buttons, repeated in every case
                ' from 3 to 9.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                ' Cases 4, 6 and 8 use tool type ConstantHashValue(12) in slot
                ' ConstantHashValue(527) instead.
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' In case 3, slot ConstantHashValue(17) has title 114911 and last value
                ' ConstantHashValue(1097). Cases 5, 7 and 9 keep the type and the fourth value
                ' ConstantHashValue(192) but use title 160182 and last value
                ' ConstantHashValue(1119).
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(114911), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1097))
                ' Cases 5, 7 and 9 repeat this type-19 button argument for argument. Cases 4, 6
                ' and 8 use slot ConstantHashValue(12) for a type-92 button.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(114998), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1098))
                ' Cases 5 and 7 repeat this button unchanged. Cases 4, 6, 8 and 9 write nothing to
                ' slot ConstantHashValue(7).
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(115052), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1099))
                ' Cases 3, 5, 7 and 9 use type ConstantHashValue(111), second text 98366 and last
                ' value ConstantHashValue(1100). Cases 4, 6 and 8 build slot ConstantHashValue(8)
                ' as type ConstantHashValue(114) with 134272 and ConstantHashValue(846).
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(115073), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1100))
                ' The first argument of MoveTo here equals the first argument of SetMargins before
                ' the footer rows. The two match in every case from 3 to 9, so change them
                ' together.
                panel.MoveTo(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' As in case 2, BuildLabelForIndex and BuildLabelA refer to the same slot, here
                ' ConstantHashValue(16).
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                ' Second BuildLabelA, built after Unindent, into slot ConstantHashValue(208). This
                ' call and the four below take no arguments and appear in the same order in every
                ' case from 3 to 9.
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                ' FormatDefault writes slot ConstantHashValue(158), the same table value used as
                ' itemCount in this case. The write stays in range only while ConstantHashValue(1)
                ' adds at least one slot past itemCount. Cases 5, 7 and 9 make the same write.
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                ' The footer rows after LayoutPanel repeat these title texts in the same order, in
                ' every case from 3 to 9. Adding, removing or reordering one list without the
                ' other puts titles and footers out of step.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' In cases 3 to 9 each title slot has a fixed footer partner: 65 with 41, 120 with
                ' 21, 212 with 47, 98 with 45, 109 with 111, 147 with 118, 110 with 108, 340 with
                ' 220 and 213 with 114. These are all ConstantHashValue indices.
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title text 100360 is also the title of case 3's third closing button.
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Title text 115355 is also the title of the sixth closing button in the first
                ' column.
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(109) holds this title only in cases 3, 5, 7 and 9. Its
                ' text, 115400, also titles the second-column button in slot
                ' ConstantHashValue(116).
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(147) takes a different text in each case: 127814 here,
                ' 133533 in case 4, 137175 in case 5, 173953 in cases 6 and 8, 165011 in case 7
                ' and 189241 in case 9.
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(127814), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(110) keeps 115619 in cases 3, 5, 7 and 9. Case 4 uses
                ' 133526, and cases 6 and 8 use 172086.
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(340) and its footer partner ConstantHashValue(220) appear
                ' only in cases 3, 5 and 7.
                items(ConstantTable2.ConstantHashValue(340)) = panel.MakeTitle(StringTable.GetString(121884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 122047 closes the title list in every case from 3 to 9. It is also the
                ' title of the last closing button, in slot ConstantHashValue(233).
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Cases 3 to 9 write 100179 to slot ConstantHashValue(215), where case 2 wrote it
                ' to slot ConstantHashValue(307).
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                ' This spaced button is identical, argument for argument, in every case from 3 to
                ' 9.
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel runs with the header entries and title rows already written and
                ' before any footer row or closing button. Its first argument is a key of its own
                ' for each case; only cases 6 and 8 share one.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1101), items, panel, ConstantTable2.ConstantHashValue(85))
                ' MoveTo with ConstantHashValue(218) and ConstantHashValue(85) follows LayoutPanel
                ' in every case from 3 to 9. The second value matches LayoutPanel's last argument.
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                ' Footer block: SavePage, then SetMargins, then one footer row per title text, in
                ' title order.
                panel.SavePage()
                ' Footer SetMargins takes ConstantHashValue(146) first in cases 3, 4, 5 and 7,
                ' ConstantHashValue(338) in cases 6 and 8 and ConstantHashValue(141) in case 9,
                ' always with ConstantHashValue(206) second.
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' The first footer repeats the first title text, 109466. The rows continue in
                ' title order through 122047.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Like its title in slot ConstantHashValue(109), this footer for 115400 exists
                ' only in cases 3, 5, 7 and 9.
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer for this case's own slot ConstantHashValue(147) title text lands in
                ' slot ConstantHashValue(118).
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(127814), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer slot ConstantHashValue(220) pairs with title slot ConstantHashValue(340).
                ' Both occur only in cases 3, 5 and 7.
                items(ConstantTable2.ConstantHashValue(220)) = panel.MakeFooter(StringTable.GetString(121884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Slot ConstantHashValue(121) gets text 99259 in every case from 2 to 9, always
                ' right before the SavePage of the closing buttons.
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                ' Closing buttons: the first six are built after SetMargins, the rest after
                ' RestorePage and LayoutColumns. All of them use the same button type and the same
                ' last value.
                panel.SavePage()
                ' SetMargins with ConstantHashValue(146) and ConstantHashValue(149) is the same in
                ' every case from 3 to 9, even in cases 6, 8 and 9, whose footer margins differ.
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' The six first-column buttons are the same, slot for slot and argument for
                ' argument, in every case from 3 to 9; only the second column varies. Each closing
                ' button passes ConstantHashValue(223) last.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                ' Cases 3 to 9 use slot ConstantHashValue(11) for this closing button, where case
                ' 2 used it for BuildLabelA.
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                ' Title 100360 matches the third title row.
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                ' RestorePage before the second column, against the SavePage that opened the
                ' closing buttons.
                panel.RestorePage()
                ' Cases 3 and 5 to 9 pass these same three values. Case 4 changes only the middle
                ' one.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' The five buttons of this column reappear unchanged and in the same order at the
                ' end of the second column in cases 5 and 7. Case 9 keeps four of them.
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115400), StringTable.GetString(121334), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                ' Title 127814 is the text of this case's slot ConstantHashValue(147) title row.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(127814), StringTable.GetString(140494), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                ' Title 115619 is also the title row text in slot ConstantHashValue(110).
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115619), StringTable.GetString(140607), ConstantTable2.ConstantHashValue(1103), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(238) gets this button in cases 3, 5 and 7. Cases 4, 6, 8
                ' and 9 put other buttons in that slot.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(121884), StringTable.GetString(140615), ConstantTable2.ConstantHashValue(1104), ConstantTable2.ConstantHashValue(223))
                ' Last entry of case 3. The slot ConstantHashValue(233) button is identical in
                ' every case from 3 to 9.
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

            ' Case 4 has the shape of case 3 but uses the array size of cases 6 and 8. It has its
            ' own entries after the tool button and a title list of seven rows.
            Case 4
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(353)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Case 4 opens BeginPage with ConstantHashValue(1105), a first value no other case
                ' uses. It passes ConstantHashValue(0) third, like cases 3, 6, 8 and 9.
                panel.BeginPage(ConstantTable2.ConstantHashValue(1105), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(117188), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(117319), ConstantTable2.ConstantHashValue(165), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(117420))
                ' Here the third argument is ConstantHashValue(2); every other
                ' BuildTypedButtonHeight call in this routine passes ConstantHashValue(0) in this
                ' place.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117502), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1106), ConstantTable2.ConstantHashValue(261), "", ConstantTable2.ConstantHashValue(659))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                ' Cases 4, 6 and 8 write slot ConstantHashValue(173) before
                ' ConstantHashValue(262). Cases 3, 5, 7 and 9 write ConstantHashValue(262) first.
                ' The arguments are the same either way.
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(115715))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(116440))
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                ' Tool type ConstantHashValue(12) in slot ConstantHashValue(527), shared with
                ' cases 6 and 8.
                items(ConstantTable2.ConstantHashValue(527)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                ' Case 4 passes the table text 145888 directly as the sixth argument. Cases 6 and
                ' 8 pass a ComposeText result there and use fifth value ConstantHashValue(1124)
                ' instead of ConstantHashValue(1108).
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(146681), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1107), ConstantTable2.ConstantHashValue(1108), StringTable.GetString(145888), ConstantTable2.ConstantHashValue(173))
                ' Cases 6 and 8 keep this button's type and fourth value, ConstantHashValue(803),
                ' but change its title, second text and last value.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(144513), StringTable.GetString(144778), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1109))
                ' Slot ConstantHashValue(135) has type ConstantHashValue(356) here. Cases 6 and 8
                ' use type ConstantHashValue(96) for that slot and keep the fourth value
                ' ConstantHashValue(192).
                items(ConstantTable2.ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), _RangeType), StringTable.GetString(144919), StringTable.GetString(145065), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1110))
                ' Type ConstantHashValue(92), second text 145241 and fourth value
                ' ConstantHashValue(194) are the same in cases 6 and 8. Only the title and last
                ' value differ.
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(145192), StringTable.GetString(145241), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1111))
                ' Index ConstantHashValue(15) is the slot filled by the second typed button above,
                ' so this label refers to an entry already built in this case. Unlike the
                ' BuildLabelForIndex call further down, it has no Indent bracket after it.
                items(ConstantTable2.ConstantHashValue(119)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(15))
                ' BuildLabelSizedBasic appears only in case 4, here and on the next line, for
                ' slots ConstantHashValue(728) and ConstantHashValue(729).
                items(ConstantTable2.ConstantHashValue(728)) = panel.BuildLabelSizedBasic(StringTable.GetString(145231))
                items(ConstantTable2.ConstantHashValue(729)) = panel.BuildLabelSizedBasic(StringTable.GetString(143476))
                ' Cases 6 and 8 repeat this FormatRaw text in slot ConstantHashValue(845), each
                ' time just before the type-114 button in slot ConstantHashValue(8).
                items(ConstantTable2.ConstantHashValue(845)) = panel.FormatRaw(StringTable.GetString(144337))
                ' Cases 6 and 8 repeat this type ConstantHashValue(114) button exactly.
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), _RangeType), StringTable.GetString(115073), StringTable.GetString(134272), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(846))
                ' As in case 3, this first argument equals the one SetMargins gets before the
                ' footer rows.
                panel.MoveTo(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label index and the BuildLabelA slot below are the same, ConstantHashValue(16).
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                ' The footer rows repeat these seven title texts in the same order.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Text 133533 is this case's own title for slot ConstantHashValue(147). It also
                ' titles the first button of the second closing column.
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(133533), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(133526), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This case's own LayoutPanel key. It runs before the footer rows are written.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1112), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                ' Seven footers follow the seven titles, using the fixed slot pairing shared by
                ' cases 3 to 9.
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(133533), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(133526), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' The six buttons from here to RestorePage repeat case 3 exactly.
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                ' The middle LayoutColumns value for the second column here differs from the one
                ' used in cases 3 and 5 to 9.
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(149))
                ' Slot ConstantHashValue(85) gets title 133533 and second text 136955 here and in
                ' cases 6 and 8. The size is ConstantHashValue(1113) here but
                ' ConstantHashValue(854) there.
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(133533), StringTable.GetString(136955), ConstantTable2.ConstantHashValue(1113), ConstantTable2.ConstantHashValue(223))
                ' Case 4's slot ConstantHashValue(57) button has texts and size that no other case
                ' uses for that slot.
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(137010), StringTable.GetString(137066), ConstantTable2.ConstantHashValue(1114), ConstantTable2.ConstantHashValue(223))
                ' Slot ConstantHashValue(238) again gets texts and a size,
                ' ConstantHashValue(1115), used only in case 4.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(137069), StringTable.GetString(137120), ConstantTable2.ConstantHashValue(1115), ConstantTable2.ConstantHashValue(223))
                ' Case 4 ends with the same slot ConstantHashValue(233) button as cases 3 and 5 to
                ' 9. Its second column has four buttons against six in the first.
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

            ' Compared with case 3, case 5 adds four header labels, a plain text and a typed
            ' button at the top, changes some texts and values, and opens its second closing
            ' column with an extra button.
            Case 5
                ' These locals are scoped to this Case block. The same names in cases 6 to 9 are
                ' separate variables, so nothing carries over between screens.
                Dim textColumn As Integer
                Dim noteText As String
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(158)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The same BeginPage arguments as case 7.
                panel.BeginPage(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(629), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(1094), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                ' Read once so the four BuildLabelPositioned entries below share one value. Cases 5 to 9 read the
                ' same table entry.
                textColumn = ConstantTable2.ConstantHashValue(579)
                ' Four BuildLabelPositioned entries here instead of two. Their third arguments alternate in the
                ' same way as in the cases that have only two.
                items(ConstantTable2.ConstantHashValue(204)) = panel.BuildLabelPositioned(StringTable.GetString(150808), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(821)) = panel.BuildLabelPositioned(StringTable.GetString(150916), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Slots ConstantHashValue(164) and ConstantHashValue(166), which cases 2 to 4 fill
                ' with their only two labels, get the third and fourth labels here. Slots
                ' ConstantHashValue(204) and ConstantHashValue(821) get the first two.
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(151059), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(151224), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                ' Cases 5, 7 and 9 keep their tool button in slot ConstantHashValue(191), so this
                ' text goes to slot ConstantHashValue(678). Cases 6 and 8 put their tool button in
                ' slot ConstantHashValue(527) and write this text to slot ConstantHashValue(191).
                items(ConstantTable2.ConstantHashValue(678)) = panel.FormatPlain(StringTable.GetString(151180))
                ' noteText holds the ComposeText result for the typed button below, which is its only
                ' use.
                noteText = panel.ComposeText(StringTable.GetString(136183), "")
                ' The slot ConstantHashValue(4) typed button is the same in cases 5 to 9. Each
                ' passes a noteText made from text 136183 and ends with ConstantHashValue(85).
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(156880), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(822), ConstantTable2.ConstantHashValue(823), noteText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(117420))
                ' Case 7 shares title 157007 and last value ConstantHashValue(306). The fourth and
                ' fifth values are ConstantHashValue(1116) and ConstantHashValue(1117) here,
                ' ConstantHashValue(1132) and ConstantHashValue(1133) there.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(157007), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1116), ConstantTable2.ConstantHashValue(1117), "", ConstantTable2.ConstantHashValue(306))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(149697), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                ' FormatRaw texts 160947 in slot ConstantHashValue(39) and 160918 in slot
                ' ConstantHashValue(34) are identical in cases 5 to 9.
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(160947))
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetString(160918))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), _RangeType), StringTable.GetString(116167), StringTable.GetString(116462), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1096))
                ' FormatRaw texts 157429 in slot ConstantHashValue(37) and 161883 in slot
                ' ConstantHashValue(38) are identical in cases 5 to 9.
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(157429))
                items(ConstantTable2.ConstantHashValue(38)) = panel.FormatRaw(StringTable.GetString(161883))
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' Slot ConstantHashValue(104) gets a range button only in cases 5, 7 and 9. Cases
                ' 5 and 7 use type ConstantHashValue(84) with fourth value ConstantHashValue(117);
                ' case 9 uses type ConstantHashValue(158) with ConstantHashValue(122).
                items(ConstantTable2.ConstantHashValue(104)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(84), _RangeType), StringTable.GetString(159830), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(1118))
                ' Case 9's slot ConstantHashValue(17) button is identical. Case 7 changes only the
                ' second text, to 166232.
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(160182), StringTable.GetString(160247), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1119))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(114998), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1098))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(115052), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1099))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(115073), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1100))
                ' This first argument equals the one SetMargins gets before the footer rows.
                panel.MoveTo(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Label index and BuildLabelA slot are both ConstantHashValue(16).
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                ' The footer rows below repeat these title texts in the same order.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(137175), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(340)) = panel.MakeTitle(StringTable.GetString(121884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This case's own LayoutPanel key, run before the footer rows.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1120), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(137175), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(220)) = panel.MakeFooter(StringTable.GetString(121884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' An extra first button in the second column, in slot ConstantHashValue(526), with
                ' its own texts and size ConstantHashValue(1121). Case 7 uses the same slot for an
                ' extra button of its own.
                items(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(135363), StringTable.GetString(135539), ConstantTable2.ConstantHashValue(1121), ConstantTable2.ConstantHashValue(223))
                ' From here the column repeats case 3's second column exactly.
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115400), StringTable.GetString(121334), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(127814), StringTable.GetString(140494), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115619), StringTable.GetString(140607), ConstantTable2.ConstantHashValue(1103), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(121884), StringTable.GetString(140615), ConstantTable2.ConstantHashValue(1104), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

            ' Case 6 is sized like case 4. Case 8 repeats it entry for entry except for the two
            ' values of the typed button after the first FormatPlain, and four of the range
            ' buttons that follow the detail text.
            Case 6
                ' Case 6 adds detailText to case 5's locals. All three exist only inside this Case
                ' block.
                Dim textColumn As Integer
                Dim noteText As String
                Dim detailText As String
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(353)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The same BeginPage arguments as case 8. ConstantHashValue(364) is also the first
                ' value case 0 passes to SetPageVisibility.
                panel.BeginPage(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(820), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                ' Read once so the four BuildLabelPositioned entries share one value, as in case 5.
                textColumn = ConstantTable2.ConstantHashValue(579)
                items(ConstantTable2.ConstantHashValue(204)) = panel.BuildLabelPositioned(StringTable.GetString(150808), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(821)) = panel.BuildLabelPositioned(StringTable.GetString(150916), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(151059), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(151224), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(191)) = panel.FormatPlain(StringTable.GetString(151180))
                noteText = panel.ComposeText(StringTable.GetString(136183), "")
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(156880), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(822), ConstantTable2.ConstantHashValue(823), noteText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(117420))
                ' The last value, ConstantHashValue(353), is the table entry that sizes the array
                ' in this case. Case 8 repeats this button with fourth and fifth values
                ' ConstantHashValue(1137) and ConstantHashValue(1138).
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(150400), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1122), ConstantTable2.ConstantHashValue(1123), "", ConstantTable2.ConstantHashValue(353))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(149697), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(160947))
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetString(160918))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(147794), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(147794), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(147794), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(157429))
                items(ConstantTable2.ConstantHashValue(38)) = panel.FormatRaw(StringTable.GetString(161883))
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                ' Only cases 6 and 8 give this pair second text 108602 instead of 114936.
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                items(ConstantTable2.ConstantHashValue(527)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                ' detailText holds the ComposeText result for the typed button below, which is its only
                ' use.
                detailText = panel.ComposeText(StringTable.GetString(155305), "")
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(146681), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1107), ConstantTable2.ConstantHashValue(1124), detailText, ConstantTable2.ConstantHashValue(173))
                ' FormatRaw entries in slots ConstantHashValue(84), ConstantHashValue(83) and
                ' ConstantHashValue(843) alternate with the range buttons below. Case 8 keeps all
                ' three texts.
                items(ConstantTable2.ConstantHashValue(84)) = panel.FormatRaw(StringTable.GetString(155498))
                ' Here slot ConstantHashValue(472) holds a range button; in case 2 it held a title
                ' row. Case 8 changes this button's title, second text and last value.
                items(ConstantTable2.ConstantHashValue(472)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(155494), StringTable.GetString(153603), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1125))
                ' Case 8 changes only this button's second text, to 168282.
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(153706), StringTable.GetString(145241), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(838))
                items(ConstantTable2.ConstantHashValue(83)) = panel.FormatRaw(StringTable.GetString(153887))
                ' A type ConstantHashValue(96) button in slot ConstantHashValue(526). Cases 5, 7
                ' and 9 put a second-column closing button in that slot instead.
                items(ConstantTable2.ConstantHashValue(526)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), _RangeType), StringTable.GetString(153963), StringTable.GetString(154149), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(1127))
                ' Case 8 keeps the type, title and fourth value but changes the second text and
                ' last value, ConstantHashValue(842) instead of ConstantHashValue(1128).
                items(ConstantTable2.ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), _RangeType), StringTable.GetString(154469), StringTable.GetString(154438), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1128))
                items(ConstantTable2.ConstantHashValue(843)) = panel.FormatRaw(StringTable.GetString(153181))
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(153426), StringTable.GetString(145241), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(844))
                items(ConstantTable2.ConstantHashValue(845)) = panel.FormatRaw(StringTable.GetString(144337))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), _RangeType), StringTable.GetString(115073), StringTable.GetString(134272), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(846))
                ' Both this and SetMargins before the footer rows use ConstantHashValue(338),
                ' unlike cases 3, 4, 5 and 7. Keep the two equal.
                panel.MoveTo(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Label index and BuildLabelA slot are both ConstantHashValue(16).
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' These two title texts are used only by cases 6 and 8, and the footer rows repeat
                ' them in the same place.
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(173953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(172086), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Cases 6 and 8 pass the same LayoutPanel key.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1129), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(173953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(172086), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' The six buttons of this column are identical in cases 6 and 8.
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(179359), StringTable.GetString(179571), ConstantTable2.ConstantHashValue(1130), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(133533), StringTable.GetString(136955), ConstantTable2.ConstantHashValue(854), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(180082), StringTable.GetString(178330), ConstantTable2.ConstantHashValue(1131), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(178671), StringTable.GetString(178925), ConstantTable2.ConstantHashValue(857), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(178998), StringTable.GetString(179114), ConstantTable2.ConstantHashValue(858), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

            ' Case 7 follows case 5 closely. It differs in the third FormatCellRange value, the
            ' typed button values, two of the range buttons after the tool button, one title and
            ' footer text, the LayoutPanel key, and the first button of the second column.
            Case 7
                Dim textColumn As Integer
                Dim noteText As String
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(158)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                panel.BeginPage(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(629), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(820), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                ' Read once so the four BuildLabelPositioned entries share one value, as in case 5.
                textColumn = ConstantTable2.ConstantHashValue(579)
                items(ConstantTable2.ConstantHashValue(204)) = panel.BuildLabelPositioned(StringTable.GetString(150808), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(821)) = panel.BuildLabelPositioned(StringTable.GetString(150916), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(151059), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(151224), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(678)) = panel.FormatPlain(StringTable.GetString(151180))
                noteText = panel.ComposeText(StringTable.GetString(136183), "")
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(156880), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(822), ConstantTable2.ConstantHashValue(823), noteText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(117420))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(157007), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1132), ConstantTable2.ConstantHashValue(1133), "", ConstantTable2.ConstantHashValue(306))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(149697), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(160947))
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetString(160918))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), _RangeType), StringTable.GetString(116167), StringTable.GetString(116462), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1096))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(157429))
                items(ConstantTable2.ConstantHashValue(38)) = panel.FormatRaw(StringTable.GetString(161883))
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' Same type ConstantHashValue(84) and fourth value ConstantHashValue(117) as case
                ' 5, with title 166129 and last value ConstantHashValue(1134).
                items(ConstantTable2.ConstantHashValue(104)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(84), _RangeType), StringTable.GetString(166129), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(1134))
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(160182), StringTable.GetString(166232), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1119))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(114998), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1098))
                items(ConstantTable2.ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(115052), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1099))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(115073), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1100))
                ' This first argument equals the one SetMargins gets before the footer rows.
                panel.MoveTo(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer rows repeat this title text in the same position.
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(165011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(340)) = panel.MakeTitle(StringTable.GetString(121884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This case's own LayoutPanel key.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1135), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(165011), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(220)) = panel.MakeFooter(StringTable.GetString(121884), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' Case 7's extra second-column button in slot ConstantHashValue(526), with title
                ' 164386 and size ConstantHashValue(1136).
                items(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(164386), StringTable.GetString(164458), ConstantTable2.ConstantHashValue(1136), ConstantTable2.ConstantHashValue(223))
                ' The rest of this column matches cases 3 and 5.
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115400), StringTable.GetString(121334), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(127814), StringTable.GetString(140494), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115619), StringTable.GetString(140607), ConstantTable2.ConstantHashValue(1103), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(121884), StringTable.GetString(140615), ConstantTable2.ConstantHashValue(1104), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

            ' Case 8 repeats case 6 except for the typed button values after the first FormatPlain
            ' and four range buttons after the detail text. A change to the shared entries of one
            ' usually belongs in the other.
            Case 8
                Dim textColumn As Integer
                Dim noteText As String
                Dim detailText As String
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(353)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                panel.BeginPage(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(820), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                ' Read once so the four BuildLabelPositioned entries share one value.
                textColumn = ConstantTable2.ConstantHashValue(579)
                items(ConstantTable2.ConstantHashValue(204)) = panel.BuildLabelPositioned(StringTable.GetString(150808), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(821)) = panel.BuildLabelPositioned(StringTable.GetString(150916), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(151059), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(151224), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(191)) = panel.FormatPlain(StringTable.GetString(151180))
                noteText = panel.ComposeText(StringTable.GetString(136183), "")
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(156880), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(822), ConstantTable2.ConstantHashValue(823), noteText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(40)) = panel.FormatPlain(StringTable.GetString(117420))
                ' Only the fourth and fifth values, ConstantHashValue(1137) and
                ' ConstantHashValue(1138), set this typed button apart from case 6's.
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(150400), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1137), ConstantTable2.ConstantHashValue(1138), "", ConstantTable2.ConstantHashValue(353))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(149697), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(160947))
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetString(160918))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(147794), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(147794), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(147794), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(157429))
                items(ConstantTable2.ConstantHashValue(38)) = panel.FormatRaw(StringTable.GetString(161883))
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(108602), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                items(ConstantTable2.ConstantHashValue(527)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                detailText = panel.ComposeText(StringTable.GetString(155305), "")
                items(ConstantTable2.ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(146681), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1107), ConstantTable2.ConstantHashValue(1124), detailText, ConstantTable2.ConstantHashValue(173))
                items(ConstantTable2.ConstantHashValue(84)) = panel.FormatRaw(StringTable.GetString(155498))
                ' These four range buttons, together with the typed button values, are the only
                ' entries where case 8 differs from case 6.
                items(ConstantTable2.ConstantHashValue(472)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(167991), StringTable.GetString(116462), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1139))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(153706), StringTable.GetString(168282), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(838))
                items(ConstantTable2.ConstantHashValue(83)) = panel.FormatRaw(StringTable.GetString(153887))
                ' Same type ConstantHashValue(96) and fourth value ConstantHashValue(1126) as case
                ' 6, with a new title, second text and last value ConstantHashValue(1140).
                items(ConstantTable2.ConstantHashValue(526)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), _RangeType), StringTable.GetString(168277), StringTable.GetString(168345), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(1140))
                items(ConstantTable2.ConstantHashValue(135)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(96), _RangeType), StringTable.GetString(154469), StringTable.GetString(168336), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(842))
                items(ConstantTable2.ConstantHashValue(843)) = panel.FormatRaw(StringTable.GetString(153181))
                items(ConstantTable2.ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(153426), StringTable.GetString(145241), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(844))
                items(ConstantTable2.ConstantHashValue(845)) = panel.FormatRaw(StringTable.GetString(144337))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), _RangeType), StringTable.GetString(115073), StringTable.GetString(134272), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(846))
                ' Same ConstantHashValue(338) as the SetMargins before the footer rows, as in case
                ' 6.
                panel.MoveTo(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(173953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(172086), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Same LayoutPanel key as case 6.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1129), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(173953), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(172086), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(179359), StringTable.GetString(179571), ConstantTable2.ConstantHashValue(1130), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(133533), StringTable.GetString(136955), ConstantTable2.ConstantHashValue(854), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(180082), StringTable.GetString(178330), ConstantTable2.ConstantHashValue(1131), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(178671), StringTable.GetString(178925), ConstantTable2.ConstantHashValue(857), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(178998), StringTable.GetString(179114), ConstantTable2.ConstantHashValue(858), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

            ' Case 9 lacks the FormatPlain and typed button that cases 5 to 8 place after the
            ' opening value button. Slot ConstantHashValue(6) gets a range button further down
            ' instead.
            Case 9
                Dim textColumn As Integer
                Dim noteText As String
                screenTitle = StringTable.GetString(89267)
                itemCount = ConstantTable2.ConstantHashValue(158)
                items = New String(itemCount + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' The same BeginPage arguments as case 3.
                panel.BeginPage(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1) <> 0)
                items(ConstantTable2.ConstantHashValue(1)) = panel.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(819), ConstantTable2.ConstantHashValue(820), panel.ComposeText(StringTable.GetString(117121), ""), ConstantTable2.ConstantHashValue(137))
                ' Read once so the four BuildLabelPositioned entries share one value.
                textColumn = ConstantTable2.ConstantHashValue(579)
                items(ConstantTable2.ConstantHashValue(204)) = panel.BuildLabelPositioned(StringTable.GetString(150808), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(821)) = panel.BuildLabelPositioned(StringTable.GetString(150916), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelPositioned(StringTable.GetString(151059), textColumn, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(166)) = panel.BuildLabelPositioned(StringTable.GetString(151224), textColumn, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                items(ConstantTable2.ConstantHashValue(678)) = panel.FormatPlain(StringTable.GetString(151180))
                noteText = panel.ComposeText(StringTable.GetString(136183), "")
                items(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(156880), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(822), ConstantTable2.ConstantHashValue(823), noteText, ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(23)) = panel.FormatPlain(StringTable.GetString(124658))
                items(ConstantTable2.ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(124736))
                items(ConstantTable2.ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(109466), StringTable.GetString(100350), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                items(ConstantTable2.ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(111818), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                items(ConstantTable2.ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(98344))
                items(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(824), ConstantTable2.ConstantHashValue(825), panel.ComposeText(StringTable.GetString(117664), ""), ConstantTable2.ConstantHashValue(160))
                items(ConstantTable2.ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(117603), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(826), ConstantTable2.ConstantHashValue(827), panel.ComposeText(StringTable.GetString(117735), ""), ConstantTable2.ConstantHashValue(42))
                ' Case 9 writes slot ConstantHashValue(262) before ConstantHashValue(173), like
                ' cases 3, 5 and 7.
                items(ConstantTable2.ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(98554), StringTable.GetString(100417), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(828))
                items(ConstantTable2.ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(160947))
                items(ConstantTable2.ConstantHashValue(34)) = panel.FormatRaw(StringTable.GetString(160918))
                items(ConstantTable2.ConstantHashValue(236)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(261)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116025), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(829), ConstantTable2.ConstantHashValue(830))
                items(ConstantTable2.ConstantHashValue(80)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(115979), StringTable.GetString(115992), ConstantTable2.ConstantHashValue(831), ConstantTable2.ConstantHashValue(832))
                items(ConstantTable2.ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(360), _RangeType), StringTable.GetString(116167), StringTable.GetString(116462), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(1096))
                items(ConstantTable2.ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(157429))
                items(ConstantTable2.ConstantHashValue(38)) = panel.FormatRaw(StringTable.GetString(161883))
                items(ConstantTable2.ConstantHashValue(523)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(309)) = panel.BuildLabelPlain(StringTable.GetString(116631))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(505)) = panel.BuildLabelWithHeight(StringTable.GetString(116703), panel.CurrentHeight + panel.RowSpacing)
                items(ConstantTable2.ConstantHashValue(833)) = panel.BuildLabelWithHeight(StringTable.GetString(114835), panel.CurrentHeight + panel.RowSpacing)
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(810)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(295), _RangeType), StringTable.GetString(116631), StringTable.GetString(114936), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(834))
                items(ConstantTable2.ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(98675))
                items(ConstantTable2.ConstantHashValue(191)) = panel.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' These two range buttons have the same types and fourth values as the matching
                ' pair in case 2. Only titles, some texts and last values differ.
                items(ConstantTable2.ConstantHashValue(104)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(189727), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(122), ConstantTable2.ConstantHashValue(1141))
                items(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(117), _RangeType), StringTable.GetString(189786), StringTable.GetString(99126), ConstantTable2.ConstantHashValue(962), ConstantTable2.ConstantHashValue(1142))
                items(ConstantTable2.ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(160182), StringTable.GetString(160247), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(1119))
                items(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(114998), StringTable.GetString(100120), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(1098))
                items(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(115073), StringTable.GetString(98366), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(1100))
                ' Uses ConstantHashValue(141), which is also the first argument of the SetMargins
                ' call before the footer rows in this case.
                panel.MoveTo(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(28)) = panel.FormatPlain(StringTable.GetString(100125))
                items(ConstantTable2.ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(100405), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Label index and BuildLabelA slot are both ConstantHashValue(16).
                items(ConstantTable2.ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                panel.Indent()
                items(ConstantTable2.ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                items(ConstantTable2.ConstantHashValue(208)) = panel.BuildLabelA()
                items(ConstantTable2.ConstantHashValue(209)) = panel.BuildLabelC()
                items(ConstantTable2.ConstantHashValue(158)) = panel.FormatDefault()
                items(ConstantTable2.ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantTable2.ConstantHashValue(105)) = panel.TextHeadingC()
                ' The footer rows repeat these eight title texts in the same order.
                items(ConstantTable2.ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(212)) = panel.MakeTitle(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(98)) = panel.MakeTitle(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(147)) = panel.MakeTitle(StringTable.GetString(189241), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(110)) = panel.MakeTitle(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Case 9 has no title in slot ConstantHashValue(340), so its list ends with 122047
                ' after eight rows, one fewer than cases 3, 5 and 7.
                items(ConstantTable2.ConstantHashValue(213)) = panel.MakeTitle(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(100179))
                items(ConstantTable2.ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(100247), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' This case's own LayoutPanel key, run before the footer rows.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(1143), items, panel, ConstantTable2.ConstantHashValue(85))
                panel.MoveTo(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                items(ConstantTable2.ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                items(ConstantTable2.ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(109466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(21)) = panel.MakeFooter(StringTable.GetString(111818), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(47)) = panel.MakeFooter(StringTable.GetString(100360), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(45)) = panel.MakeFooter(StringTable.GetString(115355), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(111)) = panel.MakeFooter(StringTable.GetString(115400), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' Footer for 189241, this case's own slot ConstantHashValue(147) title, stored in
                ' partner slot ConstantHashValue(118).
                items(ConstantTable2.ConstantHashValue(118)) = panel.MakeFooter(StringTable.GetString(189241), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(108)) = panel.MakeFooter(StringTable.GetString(115619), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The footer list ends with 122047 after eight rows, the same count as the title
                ' list.
                items(ConstantTable2.ConstantHashValue(114)) = panel.MakeFooter(StringTable.GetString(122047), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                items(ConstantTable2.ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(99259))
                panel.SavePage()
                panel.SetMargins(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                items(ConstantTable2.ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109466), StringTable.GetString(124746), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(111818), StringTable.GetString(122254), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(100360), StringTable.GetString(122617), ConstantTable2.ConstantHashValue(848), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(109500), StringTable.GetString(122794), ConstantTable2.ConstantHashValue(849), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122839), StringTable.GetString(120920), ConstantTable2.ConstantHashValue(850), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115355), StringTable.GetString(121024), ConstantTable2.ConstantHashValue(851), ConstantTable2.ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(149))
                ' The second column of closing buttons in this case opens with two buttons of its
                ' own before the four it shares with cases 3, 5 and 7.
                items(ConstantTable2.ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(127599), StringTable.GetString(194754), ConstantTable2.ConstantHashValue(1144), ConstantTable2.ConstantHashValue(223))
                ' Titles 131065 here and 127599 just above are the second texts of two case 2
                ' closing buttons.
                items(ConstantTable2.ConstantHashValue(238)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(131065), StringTable.GetString(195174), ConstantTable2.ConstantHashValue(1145), ConstantTable2.ConstantHashValue(223))
                ' From here the column matches cases 3, 5 and 7, minus their slot
                ' ConstantHashValue(238) button, which this case replaced above.
                items(ConstantTable2.ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115400), StringTable.GetString(121334), ConstantTable2.ConstantHashValue(1102), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(127814), StringTable.GetString(140494), ConstantTable2.ConstantHashValue(873), ConstantTable2.ConstantHashValue(223))
                items(ConstantTable2.ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(115619), StringTable.GetString(140607), ConstantTable2.ConstantHashValue(1103), ConstantTable2.ConstantHashValue(223))
                ' The Select ends after this write. No code runs after any Case, so each case must
                ' complete its own layout calls before it ends.
                items(ConstantTable2.ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(122047), StringTable.GetString(140722), ConstantTable2.ConstantHashValue(859), ConstantTable2.ConstantHashValue(223))

        End Select
    End Sub
End Module
