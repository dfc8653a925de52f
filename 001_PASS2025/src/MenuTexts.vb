''' <summary>
''' Maps an integer code to a set of menu strings. FillMenuTexts matches nn against sums built from
''' ConstantTable2.ConstantHashValue. For a matched code it replaces the caller's Ss with a fresh
''' array holding three strings fetched from StringTable by numeric id. The module keeps no state:
''' the result travels back only through the ByRef array, and nn itself is never written. Most codes
''' fall in a block of offsets added to ConstantHashValue(729), with smaller groups based on
''' ConstantHashValue(1175) and ConstantHashValue(136) and a few lone table codes. Callers must
''' allow for Ss coming back untouched, since several codes return without writing it.
''' </summary>
Friend Module MenuTexts
    ''' <summary>
    ''' These cases have no Exit Sub, but a VB Select Case never falls through, so each case still
    ''' ends the method after its writes. Codes that reach an Exit Sub case or match nothing return
    ''' with Ss unchanged.
    ''' </summary>
    Public Sub FillMenuTexts(ByRef nn As Integer, ByRef Ss() As String)
        ' nn is evaluated once and compared with the case lists from the top down. The first list
        ' that contains it wins and the rest are skipped. The case values are sums read from
        ' ConstantTable2 at run time, so nothing here prevents two of them from being equal. In
        ' that event only the earlier case can ever run for that value.
        Select Case nn
            ' These codes return at once with Ss exactly as the caller passed it.
            Case ConstantTable2.ConstantHashValue(644), ConstantTable2.ConstantHashValue(46)
                ' Exit Sub leaves before any ReDim. A caller that passed Nothing still has
                ' Nothing, and one that passed a filled array still holds the same array object
                ' with its old contents. Because these two codes are tested first, they also take
                ' precedence over any later case whose sum happens to match them.
                Exit Sub
            ' Cases in the ConstantHashValue(729) block are listed out of order. Every offset from
            ' 0 to 68 appears in exactly one case, either with texts or in the early-exit case
            ' further down. A new offset needs its own case, or it matches nothing and Ss is left
            ' unchanged.
            Case ConstantTable2.ConstantHashValue(729) + 68
                ' Every filled menu case writes the same strings to the ConstantHashValue(7) and
                ' (8) slots; only the ConstantHashValue(1) slot tells the entries apart. The array
                ' length matches the other fillers, and slots not written are Nothing.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                ' The ReDim above makes indexes 0 to ConstantHashValue(6) - 1, so
                ' ConstantHashValue(1), (7) and (8) must each be below ConstantHashValue(6), or
                ' IndexOutOfRangeException is raised. The ReDim has to come before the writes;
                ' without it they would land in whatever array was passed in and fail on Nothing
                ' or on one that is too short.
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3050666)
                ' The strings are fetched through StringTable.GetString on every call, and nothing
                ' here keeps them, so each filled case makes three lookups.
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 66
                ' ReDim without Preserve allocates a new array and, because Ss is ByRef, puts it
                ' in the caller's variable. Any other reference the caller kept to the old array
                ' still sees the old contents.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3077867)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 65
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3077982)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Offsets 50 to 59 are spread over this stretch: 57 down to 50 run in descending
            ' order, while 58 and 59 sit elsewhere. Finding one offset means scanning the whole
            ' block.
            Case ConstantTable2.ConstantHashValue(729) + 57
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3078137)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 56
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076194)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 55
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076312)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' For nn = ConstantHashValue(729) + 58, the tests for 68, 66, 65, 57, 56 and 55 fail
            ' first. This case then matches, and slot ConstantHashValue(1) gets id 3076356.
            Case ConstantTable2.ConstantHashValue(729) + 58
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076356)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 54
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076541)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 53
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076577)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 52
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076643)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 51
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3076854)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 50
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067080)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Besides offset 62, offsets 10, 12, 15, 16, 50 to 59, 61, 65, 66 and 68 each have a
            ' case that lists nothing else. Their texts can be changed without touching any other
            ' code.
            Case ConstantTable2.ConstantHashValue(729) + 16
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065965)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 61
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3066028)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 15
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3066111)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 59
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3066141)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Both codes get the same texts here. Giving one of them a different text needs a case
            ' of its own.
            Case ConstantTable2.ConstantHashValue(729) + 14, ConstantTable2.ConstantHashValue(3305)
                ' For nn = ConstantHashValue(3305), provided no earlier sum equals it, every
                ' earlier case fails and this list matches on its second item. Slot
                ' ConstantHashValue(1) then gets id 3066204, exactly as for offset 14.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3066204)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' An offset in the ConstantHashValue(729) block and two other table codes all share
            ' this text.
            Case ConstantTable2.ConstantHashValue(729) + 13, ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(4535)
                ' To give ConstantHashValue(4535) its own text, it must be removed from this list
                ' as well as given a new case. If it is left in both, whichever case sits higher
                ' up keeps winning.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3066247)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 12
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3066425)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 10
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065170)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' ConstantHashValue(1175) + 1 shares offset 9's texts, while ConstantHashValue(1175)
            ' and + 2 have their own cases further down.
            Case ConstantTable2.ConstantHashValue(729) + 9, ConstantTable2.ConstantHashValue(1175) + 1
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065222)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Each of offsets 0 to 6 shares its texts with a later run of two or three offsets.
            ' For example, offset 5 goes with 40 and 41, and offset 1 goes with 26 to 28.
            Case ConstantTable2.ConstantHashValue(729) + 5, ConstantTable2.ConstantHashValue(729) + 40, ConstantTable2.ConstantHashValue(729) + 41
                ' For nn = ConstantHashValue(729) + 41, no earlier list contains it, so this case
                ' matches on its third item. Ss comes back with id 3065374 in slot
                ' ConstantHashValue(1), the same as for offsets 5 and 40.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065374)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 6, ConstantTable2.ConstantHashValue(729) + 42, ConstantTable2.ConstantHashValue(729) + 43
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065529)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 4, ConstantTable2.ConstantHashValue(729) + 38, ConstantTable2.ConstantHashValue(729) + 39
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065543)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' To ranges are inclusive, so 35 To 37 covers three offsets.
            Case ConstantTable2.ConstantHashValue(729) + 3, ConstantTable2.ConstantHashValue(729) + 35 To ConstantTable2.ConstantHashValue(729) + 37
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3091762)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(729) + 2, ConstantTable2.ConstantHashValue(729) + 32 To ConstantTable2.ConstantHashValue(729) + 34
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3091873)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Offset 1 pairs with 26 to 28 but offset 0 pairs with 29 to 31. This is the one place
            ' where the order of the shared runs does not follow the order of the low offsets, so
            ' check the pairing before editing either run.
            Case ConstantTable2.ConstantHashValue(729) + 1, ConstantTable2.ConstantHashValue(729) + 26 To ConstantTable2.ConstantHashValue(729) + 28
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3091943)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Offset 62 has no partner offsets and gets its own text.
            Case ConstantTable2.ConstantHashValue(729) + 62
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3092021)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Offset 0 sits after offset 62. Its position has no effect as long as all the sums
            ' differ.
            Case ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(729) + 29 To ConstantTable2.ConstantHashValue(729) + 31
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3092086)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Twenty-two offsets land here: 7, 8, 11, 17 to 25, 44 to 49, 60, 63, 64 and 67. They
            ' leave Ss untouched and, together with the cases above, account for every offset from
            ' 0 to 68.
            Case ConstantTable2.ConstantHashValue(729) + 7, ConstantTable2.ConstantHashValue(729) + 8, ConstantTable2.ConstantHashValue(729) + 11, ConstantTable2.ConstantHashValue(729) + 17 To ConstantTable2.ConstantHashValue(729) + 25, ConstantTable2.ConstantHashValue(729) + 44 To ConstantTable2.ConstantHashValue(729) + 49, ConstantTable2.ConstantHashValue(729) + 60, ConstantTable2.ConstantHashValue(729) + 63, ConstantTable2.ConstantHashValue(729) + 64, ConstantTable2.ConstantHashValue(729) + 67
                ' This list sits above the ConstantHashValue(1175) and ConstantHashValue(136)
                ' cases, so any of its sums that equals one of their codes returns here without
                ' writing Ss. A value found in no list ends the Select with the same outcome as
                ' this Exit Sub.
                Exit Sub
            ' The ConstantHashValue(1175) codes are split: + 1 reuses offset 9's texts above,
            ' while + 0 and + 2 get texts of their own.
            Case ConstantTable2.ConstantHashValue(1175) + 2
                ' With distinct values, ConstantHashValue(1175) + 1 never gets this far, because
                ' it already matched the offset-9 case. Only + 2 and + 0 are tested down here.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3064949)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(1175)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3065311)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' Codes ConstantHashValue(136) to + 10 each have their own case, which makes eleven
            ' codes with ten filled.
            Case ConstantTable2.ConstantHashValue(136)
                ' No code in this run shares its texts with another, unlike the
                ' ConstantHashValue(729) block, so each text here can be changed in place.
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067163)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(136) + 1
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067213)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(136) + 2
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067265)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(136) + 3
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067449)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(136) + 4
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067394)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' This is the only gap in the ConstantHashValue(136) run: Ss keeps whatever the caller
            ' passed.
            Case ConstantTable2.ConstantHashValue(136) + 5
                ' This case performs no ReDim. A caller passing Nothing for ConstantHashValue(136)
                ' + 5 gets Nothing back and must check before indexing Ss.
                Exit Sub
            Case ConstantTable2.ConstantHashValue(136) + 6
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067479)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' This run is in ascending order. For nn = ConstantHashValue(136) + 7, the tests for +
            ' 0 through + 6 fail, with + 5 being the one that would have exited. This case then
            ' writes id 3067526 to slot ConstantHashValue(1).
            Case ConstantTable2.ConstantHashValue(136) + 7
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067526)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(136) + 8
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067698)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            Case ConstantTable2.ConstantHashValue(136) + 9
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067715)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
            ' This is the last case. Any nn matching none of the lists, including
            ' ConstantHashValue(136) + 11 if it equals no other code, leaves the Select and the
            ' Sub with Ss as passed in. That outcome cannot be told apart from an Exit Sub case.
            Case ConstantTable2.ConstantHashValue(136) + 10
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3067874)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3050757)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3052749)
        End Select
    End Sub
End Module
