Partial Friend Module ButtonSetLoader

    ''' <summary>
    ''' Fills the caller's buttons array in place for one procedure selector. The same seven header
    ''' slots are written for every selector. Each selector then writes its own range, typed or tool
    ''' entries, and all other slots keep whatever the caller's array already held. The array must
    ''' be large enough for every index used here, or the assignment throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Sub BuildRangeControls(ByVal selector As Integer, ByRef buttons() As String, ByRef panel As PanelLayoutHelper.PanelState)

        ' One lookup supplies the text for all seven header slots below, so changing this key
        ' changes every header at once. BuildButtonRange writes the first of these slots, 45, from
        ' a different string-table key. When both methods fill the same array, the one called last
        ' decides that header.
        Dim headerText As String = StringTable.GetText(1842259)

        ' These seven header slots are filled before the Select Case, so they are set even when
        ' selector matches no Case. FormatPlain is called once per slot, so each slot holds its
        ' own returned string.
        buttons(ConstantTable2.ConstantHashValue(45)) = panel.FormatPlain(headerText)
        ' Slot numbers in this method name the argument passed to ConstantHashValue, not the array
        ' index itself. If two arguments ever map to one index, the later assignment overwrites
        ' the earlier one. The header writes always come first, so any case that writes to the
        ' same index would replace its header.
        buttons(ConstantTable2.ConstantHashValue(340)) = panel.FormatPlain(headerText)
        buttons(ConstantTable2.ConstantHashValue(220)) = panel.FormatPlain(headerText)
        ' BuildButtonRange also writes slot 209 in mode 0, using FormatRaw on another string. The
        ' order in which a caller runs the two methods on one array decides what this slot holds.
        buttons(ConstantTable2.ConstantHashValue(209)) = panel.FormatPlain(headerText)
        buttons(ConstantTable2.ConstantHashValue(212)) = panel.FormatPlain(headerText)
        buttons(ConstantTable2.ConstantHashValue(524)) = panel.FormatPlain(headerText)
        buttons(ConstantTable2.ConstantHashValue(47)) = panel.FormatPlain(headerText)

        ' A selector outside 1 to 41 matches nothing, and only the header slots above are written.
        Select Case selector
            Case 1
                ' Every BuildRangeButtonText call in this method passes an empty string as its
                ' sixth argument, and ConstantHashValue(160) and ConstantHashValue(0) as its
                ' seventh and eighth. Cases therefore differ only in the first five arguments, the
                ' last argument and the slot written. Selector 1 writes only slot 339, so a slot
                ' 34 entry left by an earlier call on the same array stays in place. Selector 7 is
                ' one such earlier call.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(356), StringTable.GetText(1861260), StringTable.GetText(1861358), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3842), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(732))

            Case 2
                ' Selector 31 reuses this call's first argument, first text key and fifth
                ' argument. It pairs them with another second text and with Case 1's last
                ' argument, so selectors 2 and 31 share only part of their inputs.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(356), StringTable.GetText(1853110), StringTable.GetText(1878583), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3843), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(271))

            Case 3
                ' Cases 3 to 6 share the first argument ConstantHashValue(252) and the fourth
                ' argument ConstantHashValue(1126). Case 35 repeats this call's first text key,
                ' takes Case 5's second text key and passes ConstantHashValue(0) last.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(252), StringTable.GetText(1877493), StringTable.GetText(1877510), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3844), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(526))

            Case 4
                ' Case 36 has the same first four arguments as this call but its own fifth
                ' argument and ConstantHashValue(0) last. Editing the text keys here does not
                ' carry over to selector 36.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(252), StringTable.GetText(1877616), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3845), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(58))

            Case 5
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(252), StringTable.GetText(1896065), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3846), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(77))

            Case 6
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(252), StringTable.GetText(1896319), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3847), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))

            Case 7
                ' Two entries are written here, to slots 339 and 34. In every selector that writes
                ' such a pair, both entries get the same last argument. The fifth argument is
                ' shared only in selectors 7, 8, 9, 12, 32, 33 and 34; in every other pair it
                ' differs between the two entries.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(199), StringTable.GetText(1894475), StringTable.GetText(1878583), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(3848), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(316))
                ' The fourth arguments ConstantHashValue(839) and ConstantHashValue(841) recur as
                ' a slot-ordered pair in selectors 12, 20, 32, 33 and 34. In each of them, 839
                ' goes with the slot 339 entry and 841 with the slot 34 entry.
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(291), StringTable.GetText(1894562), StringTable.GetText(1894596), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(3848), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(316))

            Case 8
                ' Selectors 8 and 9 use their own fourth-argument pair: ConstantHashValue(3849)
                ' for the slot 339 entry and ConstantHashValue(3851) for the slot 34 entry. Both
                ' also open the slot 339 entry with ConstantHashValue(1194) and pass the 1875726
                ' text as its third argument.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1894712), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(3849), ConstantTable2.ConstantHashValue(3850), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(98), StringTable.GetText(1894765), StringTable.GetText(1885815), ConstantTable2.ConstantHashValue(3851), ConstantTable2.ConstantHashValue(3850), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730))

            Case 9
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1885766), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(3849), ConstantTable2.ConstantHashValue(3852), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2059))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(293), StringTable.GetText(1884428), StringTable.GetText(1891519), ConstantTable2.ConstantHashValue(3851), ConstantTable2.ConstantHashValue(3852), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2059))

            Case 10
                ' Cases 10 and 11 mirror each other. ConstantHashValue(395) always travels with
                ' the 1891550 third text, and ConstantHashValue(278) with 1891615. Case 10 puts
                ' the 395 entry in slot 339, while Case 11 puts it in slot 34.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(395), StringTable.GetText(1891568), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3853), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(637))
                ' Both entries in this case share the second text key and the fourth argument
                ' ConstantHashValue(117). Only the first and third arguments and the fifth
                ' arguments, 3853 and 3854, tell them apart.
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(278), StringTable.GetText(1891568), StringTable.GetText(1891615), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3854), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(637))

            Case 11
                ' Selector 30 carries its own literal copy of this pair. An edit to the text keys
                ' or first arguments here leaves selector 30 unchanged unless the same edit is
                ' made there.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(278), StringTable.GetText(1891599), StringTable.GetText(1891615), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3855), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(116))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(395), StringTable.GetText(1891599), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3856), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(116))

            Case 12
                ' Both entries share the fifth argument ConstantHashValue(3857) and the last
                ' argument ConstantHashValue(728). Selector 32 keeps both first-eight argument
                ' lists and replaces only that last argument.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(158), StringTable.GetText(1891679), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(3857), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(117), StringTable.GetText(1889288), StringTable.GetText(1888866), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(3857), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))

            Case 13
                ' ConstantHashValue(1930) as a fourth argument appears only in this call and its
                ' copy under Case 17. Its last argument, ConstantHashValue(58), is the same one
                ' Case 4 passes.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1910382), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(1930), ConstantTable2.ConstantHashValue(3858), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(58))

            Case 14
                ' Selector 18 repeats both entries of this case argument for argument. The one
                ' change is ConstantHashValue(659) in place of ConstantHashValue(1495) as the last
                ' argument.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1910426), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3859), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1495))
                ' Here the slot 34 entry pairs ConstantHashValue(967) with the 1896196 third text,
                ' and the slot 339 entry pairs ConstantHashValue(1194) with 1875726. Case 15 swaps
                ' which slot gets each pairing.
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(967), StringTable.GetText(1910524), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3860), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1495))

            Case 15
                ' Selector 19 has exactly the same two calls as this case, last argument included.
                ' Selectors 15 and 19 therefore pass identical arguments for slots 339 and 34.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(967), StringTable.GetText(1910551), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3861), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1880))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1903148), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3862), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1880))

            Case 16
                ' Only selector 16 fills slot 35. It uses BuildTypedButtonSimple rather than the
                ' range builder.
                buttons(ConstantTable2.ConstantHashValue(35)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1903289), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2477), ConstantTable2.ConstantHashValue(2758), StringTable.GetText(1901626), ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))
                ' ConstantHashValue(2759) and ConstantHashValue(2761) appear as fourth arguments
                ' only in this case. Selector 20 keeps this entry's first three arguments and its
                ' last argument. It changes only the fourth and fifth, to ConstantHashValue(839)
                ' and ConstantHashValue(3863).
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1901620), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2759), ConstantTable2.ConstantHashValue(2760), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))
                ' For its slot 34 entry, selector 20 keeps only the 1901591 second text and the
                ' last argument. Its first, third, fourth and fifth arguments all differ from this
                ' call.
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(967), StringTable.GetText(1901591), StringTable.GetText(1901685), ConstantTable2.ConstantHashValue(2761), ConstantTable2.ConstantHashValue(2762), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))

            Case 17
                ' This call has the same arguments as Case 13, so the two selectors produce
                ' identical text. Editing one case does not change the other.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(203), StringTable.GetText(1910382), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(1930), ConstantTable2.ConstantHashValue(3858), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(58))

            Case 18
                ' ConstantHashValue(659) is also the last argument selector 34 passes to both of
                ' its entries.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1910426), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3859), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(659))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(967), StringTable.GetText(1910524), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3860), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(659))

            Case 19
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(967), StringTable.GetText(1910551), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3861), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1880))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1903148), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3862), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1880))

            Case 20
                ' Selectors 20 to 24, 27 and 28 also fill slot 728 with a basic tool button.
                ' Selector 22 fills only that slot beyond the headers.
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' The tool button above and this range entry go to different slots. Their order
                ' within the case changes nothing unless ConstantHashValue maps 728 and 339 to the
                ' same index.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1901620), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(3863), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(98), StringTable.GetText(1901591), StringTable.GetText(1885815), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(3864), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728))

            Case 21
                ' Selectors 27 and 39 reuse this case's range arguments. Selector 27 repeats the
                ' slot 339 call exactly. Selector 39 writes both entries to slots 4 and 18
                ' instead, with new fifth arguments.
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(767), StringTable.GetText(1902061), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3865), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(316))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(768), StringTable.GetText(1902061), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(2370), ConstantTable2.ConstantHashValue(3866), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(316))

            Case 22
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))

            Case 23
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' Compared with Case 21, the first argument and third text swap between the two
                ' entries, so 768 with 1896196 now goes to slot 339. The fourth arguments,
                ' ConstantHashValue(2368) and ConstantHashValue(2370), stay tied to the slot
                ' rather than following the swapped arguments.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(768), StringTable.GetText(1902263), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3867), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1327))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(767), StringTable.GetText(1902263), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2370), ConstantTable2.ConstantHashValue(3868), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1327))

            Case 24
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' Selector 24 writes a single range entry, so slot 34 keeps the caller's value.
                ' ConstantHashValue(674) and the 1902492 text key appear in no other case.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(674), StringTable.GetText(1902492), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3869), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(731))

            Case 25
                ' Selectors 25 and 26 share the first and fourth arguments, ConstantHashValue(273)
                ' and ConstantHashValue(1126). They differ in both text keys, the fifth argument
                ' and the last argument.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(273), StringTable.GetText(1900730), StringTable.GetText(1905738), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3870), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(507))

            Case 26
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(273), StringTable.GetText(1906370), StringTable.GetText(1906470), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3871), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1550))

            Case 27
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' This call matches Case 21's slot 339 entry argument for argument. Case 27 writes
                ' no slot 34 entry, however, so under selector 27 that slot keeps whatever the
                ' caller's array held.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(767), StringTable.GetText(1902061), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3865), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(316))

            Case 28
                buttons(ConstantTable2.ConstantHashValue(728)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' The first four arguments match Case 23's slot 339 entry, while the fifth
                ' argument and the last argument, ConstantHashValue(158), differ. As in Case 27,
                ' no slot 34 entry is written.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(768), StringTable.GetText(1902263), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3872), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(158))

            Case 29
                ' The first eight arguments match Case 10. Only the last argument differs, being
                ' ConstantHashValue(0) here.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(395), StringTable.GetText(1891568), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3853), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(278), StringTable.GetText(1891568), StringTable.GetText(1891615), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3854), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

            Case 30
                ' The first eight arguments match Case 11, again with ConstantHashValue(0) as the
                ' last argument.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(278), StringTable.GetText(1891599), StringTable.GetText(1891615), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3855), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(395), StringTable.GetText(1891599), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(3856), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

            Case 31
                ' The last argument ConstantHashValue(732) is the one Case 1 passes. The third
                ' text 1904775 is shared with Case 33's slot 339 entry.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(356), StringTable.GetText(1853110), StringTable.GetText(1904775), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3843), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(732))

            Case 32
                ' This case matches Case 12 apart from the last argument.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(158), StringTable.GetText(1891679), StringTable.GetText(1891550), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(3857), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(117), StringTable.GetText(1889288), StringTable.GetText(1888866), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(3857), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

            Case 33
                ' ConstantHashValue(92), ConstantHashValue(93), the shared fifth argument
                ' ConstantHashValue(3873) and the shared last argument ConstantHashValue(265)
                ' appear only in this case.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(92), StringTable.GetText(1905063), StringTable.GetText(1904775), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(3873), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(265))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(93), StringTable.GetText(1905321), StringTable.GetText(1905294), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(3873), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(265))

            Case 34
                ' The slot 339 entry reuses the ConstantHashValue(1194) first argument and 1875726
                ' third text that several earlier cases pass. Its own second text and fifth
                ' argument set it apart.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(1194), StringTable.GetText(1905284), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(839), ConstantTable2.ConstantHashValue(3874), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(659))
                buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(821), StringTable.GetText(1905371), StringTable.GetText(1905467), ConstantTable2.ConstantHashValue(841), ConstantTable2.ConstantHashValue(3874), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(659))

            Case 35
                ' Selectors 29, 30, 32, 35 and 36 pass ConstantHashValue(0) as the last argument.
                ' Selectors 37 and 38 compute theirs from the panel.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(252), StringTable.GetText(1877493), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3875), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

            Case 36
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(252), StringTable.GetText(1877616), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3876), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

            Case 37
                ' Unlike the other cases, the last argument here is not fixed. It is the panel's
                ' BaseIndex plus an offset, so it follows whatever base the panel currently has.
                Dim firstIndex As Integer = panel.BaseIndex + ConstantTable2.ConstantHashValue(108)
                ' For example, if BaseIndex is 10 and ConstantHashValue(108) yields 3, firstIndex
                ' is 13. If BaseIndex is near Integer.MaxValue, the addition raises
                ' OverflowException under Visual Basic's default integer overflow checking, before
                ' slot 339 is written.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(328), StringTable.GetText(1905419), StringTable.GetText(1928234), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3877), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), firstIndex)

            Case 38
                ' This is the same pattern as Case 37 but with a different offset. A change to
                ' BaseIndex shifts the target of both cases.
                Dim secondIndex As Integer = panel.BaseIndex + ConstantTable2.ConstantHashValue(88)
                ' If BaseIndex is 10 and ConstantHashValue(88) yields 7, secondIndex is 17.
                ' ConstantHashValue(88) is the same call BuildOptionList uses to set count, and
                ' the same overflow rule as in Case 37 applies to this sum.
                buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(138), StringTable.GetText(1928314), StringTable.GetText(1928363), ConstantTable2.ConstantHashValue(1126), ConstantTable2.ConstantHashValue(3878), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), secondIndex)

            Case 39
                ' Cases 39 to 41 write slots 1009, 4 and 18 rather than 339 and 34. A caller that
                ' reads slot 339 gets nothing new from these selectors.
                buttons(ConstantTable2.ConstantHashValue(1009)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' Both range entries in this case share one last argument, held in a local so the
                ' two calls stay in step.
                Dim saveTarget As Integer = ConstantTable2.ConstantHashValue(316)
                ' Apart from the slots written and the fifth arguments, ConstantHashValue(2381)
                ' and ConstantHashValue(2382), these two calls match Case 21's two range entries.
                ' Selectors 21 and 39 differ mainly in which slots they fill.
                buttons(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(767), StringTable.GetText(1902061), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(2381), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), saveTarget)
                buttons(ConstantTable2.ConstantHashValue(18)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(768), StringTable.GetText(1902061), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(2370), ConstantTable2.ConstantHashValue(2382), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), saveTarget)

            Case 40
                buttons(ConstantTable2.ConstantHashValue(1009)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' Case 40 takes its second text key 1902263 from Case 23 and its last argument
                ' ConstantHashValue(158) from Case 28.
                Dim resetTarget As Integer = ConstantTable2.ConstantHashValue(158)
                ' The slot order here is the reverse of Case 39. Slot 18 gets the first-style
                ' arguments and slot 4 gets the second.
                buttons(ConstantTable2.ConstantHashValue(18)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(767), StringTable.GetText(1902263), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3770), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), resetTarget)
                buttons(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(768), StringTable.GetText(1902263), StringTable.GetText(1896196), ConstantTable2.ConstantHashValue(2370), ConstantTable2.ConstantHashValue(3771), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), resetTarget)

            Case 41
                buttons(ConstantTable2.ConstantHashValue(1009)) = panel.BuildToolButtonBasic(ConstantTable2.ConstantHashValue(7))
                ' Case 41 writes only slot 4, so slot 18 keeps any value left on the same array by
                ' an earlier call with selector 39 or 40. ConstantHashValue(306) and the 1928408
                ' text key appear in no other case.
                buttons(ConstantTable2.ConstantHashValue(4)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(767), StringTable.GetText(1928408), StringTable.GetText(1875726), ConstantTable2.ConstantHashValue(2368), ConstantTable2.ConstantHashValue(3772), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(306))

        End Select

    End Sub

    ''' <summary>
    ''' Fills the header slot for every mode. The remaining entries are filled only when mode is 0,
    ''' and any other mode leaves them as the caller had them. optionText is read, not written, in
    ''' the code shown.
    ''' </summary>
    Public Sub BuildButtonRange(ByVal mode As Integer, ByVal buttonIndex As Integer, ByRef caption As String, ByRef optionText As String, ByRef buttons() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' suffixText is set only inside the mode 0 branch, and that branch is also the only place
        ' it is used.
        Dim suffixText As String = Nothing

        ' Only header slot 45 is written here, from a different text key than BuildRangeControls
        ' uses. The other six header slots that BuildRangeControls fills are left untouched.
        Dim headerText As String = StringTable.GetText(1924291)

        buttons(ConstantTable2.ConstantHashValue(45)) = panel.FormatPlain(headerText)

        ' Any mode other than exactly 0, negative values included, skips this block. Slots 339,
        ' 209, 118 and 66 then keep whatever the caller's array held.
        If mode = 0 Then
            ' prefixText is fetched only in this branch. It is used only to build the option text
            ' of the slot 66 button.
            Dim prefixText As String = StringTable.GetText(1945182)

            suffixText = StringTable.GetText(1945375)
            ' The arguments of this range entry depend on neither buttonIndex nor optionText. It
            ' passes ConstantHashValue(0) as its last argument, as BuildRangeControls does for
            ' selectors 29, 30, 32, 35 and 36.
            buttons(ConstantTable2.ConstantHashValue(339)) = panel.BuildRangeButtonText(ConstantTable2.ConstantHashValue(91), StringTable.GetText(1945316), StringTable.GetText(1945391), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(3879), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            ' This slot goes through FormatRaw, whereas BuildRangeControls fills slot 209 through
            ' FormatPlain.
            buttons(ConstantTable2.ConstantHashValue(209)) = panel.FormatRaw(StringTable.GetText(1945223))
            ' The last argument is derived from buttonIndex by subtracting a fixed offset. The
            ' same derived value goes to both typed buttons, so they point at the same target.
            buttons(ConstantTable2.ConstantHashValue(118)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1945332), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3597), ConstantTable2.ConstantHashValue(3880), optionText, ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(0), buttonIndex - ConstantTable2.ConstantHashValue(4))
            ' The option text of this button is the concatenation prefix & middle & suffix. Each
            ' part comes from the string table, so none of them depends on the caller's
            ' optionText.
            buttons(ConstantTable2.ConstantHashValue(66)) = panel.BuildTypedButtonSimple(ConstantTable2.ConstantHashValue(1), StringTable.GetText(1947005), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1014), ConstantTable2.ConstantHashValue(1015), prefixText & StringTable.GetText(1946979) & suffixText, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(0), buttonIndex - ConstantTable2.ConstantHashValue(4))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds labels from scratch and sets count on every call. Slot 0 is always filled. Slot 1
    ''' depends on optionKind, and slot 2 plus the variant slots depend on which mode currentMode
    ''' matches. statusCode is only passed through to WriteStatusLine.
    ''' </summary>
    Public Sub BuildOptionList(ByVal optionKind As Integer, ByVal currentMode As Integer, ByVal firstMode As Integer, ByVal secondMode As Integer, ByVal firstVariant As Integer, ByVal secondVariant As Integer, ByVal statusCode As Integer, ByRef count As Integer, ByRef labels() As String)

        ' count is set before the ReDim because it is both the array's upper bound and an output
        ' to the caller.
        count = ConstantTable2.ConstantHashValue(88)

        ' ReDim with an upper bound of count makes count + 1 elements, indexes 0 through count. It
        ' also throws away whatever the caller's array held, so every slot that no branch below
        ' assigns stays Nothing.
        ReDim labels(count)
        ' Every index used below must be no greater than count, or the assignment throws
        ' IndexOutOfRangeException, because the array was just sized from count.
        labels(ConstantTable2.ConstantHashValue(0)) = LookupMessage(ConstantTable2.ConstantHashValue(0))
        ' An optionKind outside 0 to 5 leaves slot 1 as Nothing.
        Select Case optionKind
            Case 0
                ' Kind 0 uses message ConstantHashValue(98). Kinds 1 to 5 use
                ' ConstantHashValue(45), (340), (220), (209) and (212), the same arguments
                ' BuildRangeControls passes for five of its header slots.
                labels(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(98))
            Case 1
                labels(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(45))
            Case 2
                labels(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(340))
            Case 3
                labels(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(220))
            Case 4
                labels(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(209))
            Case 5
                labels(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(212))
        End Select

        ' Select Case takes the first matching Case. If firstMode equals secondMode, only the
        ' firstMode branch runs and the secondMode labels are never set. If currentMode matches
        ' neither, slot 2 and the variant slots stay Nothing.
        Select Case currentMode
            Case firstMode
                ' Slot 2 gets a different message in each mode branch: ConstantHashValue(158) here
                ' and ConstantHashValue(84) under secondMode. Its value therefore shows which
                ' branch ran, and it is Nothing when neither matched.
                labels(ConstantTable2.ConstantHashValue(2)) = LookupMessage(ConstantTable2.ConstantHashValue(158))
                ' The variant values 0, 2 and 3 are the only ones handled. Any other firstVariant,
                ' 1 included, leaves slots 24, 25, 4 and 31 as Nothing. Variants 0 and 3 fill the
                ' same slots with the same labels.
                Select Case firstVariant
                    Case 0
                        ' Every handled variant in both branches sets slot 24 to message
                        ' ConstantHashValue(307) and slot 31 to message ConstantHashValue(136).
                        ' Variants differ only in slots 25 and 4.
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                    Case 2
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        ' Variant 2 gives slot 25 message ConstantHashValue(296) rather than
                        ' (295). secondVariant 2 and 4 produce exactly the same four labels as
                        ' this case.
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(296))
                        ' Only variant 2 fills slot 4. Here slot 25 takes the label that variants
                        ' 0 and 3 put in slot 25.
                        labels(ConstantTable2.ConstantHashValue(4)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                    Case 3
                        ' The same variant number can mean different labels in the two branches.
                        ' Here 3 fills slot 25, whereas secondVariant 3 fills slot 4 and leaves
                        ' slot 25 Nothing.
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                End Select
            ' This Case is tested only when currentMode differs from firstMode. For example, with
            ' firstMode 2, secondMode 5 and currentMode 5, the first Case fails and this one runs.
            ' Slots 2 and 12 are then filled before secondVariant is checked.
            Case secondMode
                ' The secondMode branch also fills slot 12, which the firstMode branch never sets.
                labels(ConstantTable2.ConstantHashValue(2)) = LookupMessage(ConstantTable2.ConstantHashValue(84))
                labels(ConstantTable2.ConstantHashValue(12)) = LookupMessage(ConstantTable2.ConstantHashValue(83))
                ' secondVariant accepts 0 through 4. Any other value leaves the variant slots as
                ' Nothing. Variants 0 and 1 are identical, and variants 2 and 4 are identical.
                Select Case secondVariant
                    Case 0
                        ' secondVariant 0 and 1 give the same labels as firstVariant 0 and 3. Each
                        ' fills slots 24, 25 and 31 with messages ConstantHashValue(307), (295)
                        ' and (136).
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                    Case 1
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                    Case 2
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(296))
                        labels(ConstantTable2.ConstantHashValue(4)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                    Case 3
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        ' Variant 3 fills slot 4 instead of slot 25, so slot 25 stays Nothing for
                        ' this variant.
                        labels(ConstantTable2.ConstantHashValue(4)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                    Case 4
                        ' Within this branch only variants 2 and 4 fill all four variant slots,
                        ' 24, 25, 4 and 31. In the firstMode branch only variant 2 does.
                        labels(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(307))
                        labels(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(296))
                        labels(ConstantTable2.ConstantHashValue(4)) = LookupMessage(ConstantTable2.ConstantHashValue(295))
                        labels(ConstantTable2.ConstantHashValue(31)) = LookupMessage(ConstantTable2.ConstantHashValue(136))
                End Select

        End Select
        ' This must run after all the assignments above, because it receives the finished labels
        ' array. Moving it earlier would pass slots that are still Nothing.
        WriteStatusLine(ConstantTable2.ConstantHashValue(0), statusCode, ConstantTable2.ConstantHashValue(87), labels)

    End Sub

End Module
