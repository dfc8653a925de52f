Partial Module ButtonSetLoader
    ''' <summary>
    ''' Maps a label-set number to a fresh String array of text-table entries, or Nothing when the
    ''' number has no set. Every call allocates a new array, so a caller may change the returned
    ''' slots without affecting later calls or other sets. Array lengths differ between sets, so
    ''' callers must read Length rather than assume a fixed size.
    ''' </summary>
    Public Function GetStringTable(id As Integer) As String()
        ' Starting value for the state chain below. The four id tests run in whatever order this
        ' value and the XOR steps produce, so changing the argument or the selector changes which
        ' test is tried first.
        Dim state As Integer = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        ' The step code is XORed with the same constant at the top of every pass, so this seed and
        ' that constant together decide whether the first pass reaches the id tests in Case -181.
        Dim stepCode As Integer = -4
        ' The loop has no exit condition of its own. It leaves only through the four GoTo jumps or
        ' the Return in state -175, so every path through the Select must either jump out or set a
        ' new step code.
        Do
            ' The branch is chosen on the value after this XOR, not on the value assigned at the
            ' end of the previous pass. For example, a step code of S set at the end of a pass
            ' reaches Case -181 only if S Xor the constant equals -181.
            stepCode = stepCode Xor ConstantTable2.ConstantHashValue(61)
            ' Three step codes have a branch of their own, and every other value lands in Case
            ' Else, which only reseeds. If SeedKey(90) Xor CHV(61) is none of -181, -180 or -179,
            ' and SeedKey(90) gives the same result on every call, the passes repeat with nothing
            ' changing. The reseed value and the XOR constant therefore have to combine into one
            ' of the listed codes for the loop to move on.
            Select Case stepCode
                ' This is the only branch that looks at id. The other step codes only move or
                ' reset the state.
                Case -181
                    ' Each state value runs exactly one id test. A failed test stores a new
                    ' literal that is then XORed at the bottom of this case, so the state values
                    ' form a chain that must keep reaching -175 for unknown ids.
                    Select Case state
                        ' A state of -179 checks only the greater-than condition. An id equal to
                        ' CHV(12) fails it and moves on, so that id reaches PivotSet only if the
                        ' chain also visits -178. Ids at or below CHV(12) also continue to the
                        ' next state rather than returning here. CHV(12) is also the fourth index
                        ' written into every set below, so one call serves as both key and slot.
                        Case -179
                            ' Ids above this constant go to the upper table. The same constant is
                            ' the exact-match key for PivotSet in state -178, so together these
                            ' two tests split the ids at that value.
                            If id > ConstantTable2.ConstantHashValue(12) Then
                                ' The jump leaves the Do loop for good. Nothing after the
                                ' UpperTable label reads state or stepCode, so the values they
                                ' hold at the moment of the jump have no effect on the returned
                                ' array.
                                GoTo UpperTable
                            End If
                            ' The literal stored here is not the next case label itself. The next
                            ' state is -8 Xor the constant used below, so editing either number
                            ' reroutes the chain.
                            state = -8
                        ' This test accepts only equality and lets every other id continue. If
                        ' -178 came before -179 in the chain, an id above CHV(12) would fail here
                        ' and still be caught later by the greater-than test. The split at CHV(12)
                        ' therefore holds in either order, as long as the chain visits both
                        ' states.
                        Case -178
                            ' Only an exact match reaches PivotSet. Larger ids are taken by the
                            ' greater-than test in state -179 when that state runs.
                            If id = ConstantTable2.ConstantHashValue(12) Then
                                ' Like the other jumps, this one exits the loop with state left as
                                ' it is. PivotSet builds its array from fixed entries and does not
                                ' look at id again.
                                GoTo PivotSet
                            End If
                            ' Each failed test stores its own literal: -8, -26, -7 or -6. After
                            ' the shared XOR at the bottom of this case, each tested state
                            ' therefore has its own successor. If two tests stored the same
                            ' literal, both would lead to the same next state.
                            state = -26
                        ' CHV(2) is also the third index written into every set in this method.
                        ' The LowSet key and that slot come from the same call, so if CHV(2)
                        ' returned a different value, both the key and the third slot of every
                        ' array would move.
                        Case -177
                            ' Only an exact match reaches LowSet, which has no sub-dispatch of its
                            ' own.
                            If id = ConstantTable2.ConstantHashValue(2) Then
                                ' LowSet is a single fixed set. Any id other than CHV(2) fails
                                ' here and continues along the chain, however close it lies to
                                ' CHV(2).
                                GoTo LowSet
                            End If
                            ' The next state is -7 Xor CHV(633). If that result is not one of the
                            ' labels -179 to -175, the next visit to this Select falls to its Case
                            ' Else rather than running another id test.
                            state = -7
                        ' When an id is above both CHV(12) and CHV(3274), the order of -179 and
                        ' -176 in the chain decides whether UpperTable or MiddleTable builds the
                        ' result. Whichever of the two tests runs first jumps out of the loop.
                        Case -176
                            ' Ids above this constant go to the middle table. That table rejects
                            ' some ids in its range and returns Nothing for them, so passing this
                            ' test does not guarantee a set.
                            If id > ConstantTable2.ConstantHashValue(3274) Then
                                ' The loop variables are left behind here as well. MiddleTable
                                ' uses only id, which on this path is known to exceed CHV(3274).
                                GoTo MiddleTable
                            End If
                            ' The last literal, -6, works like the others: its XOR with CHV(633)
                            ' picks the next state. If that state is -175, the call ends with
                            ' Nothing on the next visit to this Select.
                            state = -6
                        ' An id that matches no test has to reach this state for the call to end.
                        ' If the XOR sequence cycled among the tested states without landing here,
                        ' an unmatched id would keep being tested and never return.
                        Case -175
                            ' Reached once the chain has passed through the id tests without a
                            ' jump. This is the only way out of the loop that returns Nothing
                            ' directly.
                            Return Nothing
                        ' Any state value outside -179 to -175 lands here. That includes the entry
                        ' value from ComputeSelectorCode(118) when it is none of those five
                        ' labels, in which case the first visit runs no id test at all.
                        Case Else
                            ' An unrecognised state leaves state unchanged. Continue Do skips the
                            ' XOR and the reseed below, so the next pass branches on -3 Xor the
                            ' step constant instead.
                            stepCode = -3
                            ' On the next pass the branch depends on -3 Xor CHV(61). If it is
                            ' -180, the chain restarts from the entry values. If it is -179, the
                            ' state advances by the XOR without a test. If it is -181, this same
                            ' unrecognised state is looked up again. Any other value is simply
                            ' reseeded.
                            Continue Do
                    End Select
                    ' Every tested state ends here. This XOR turns the literal set by the failed
                    ' test into the next state value, so the literals above and this constant must
                    ' be changed together.
                    state = state Xor ConstantTable2.ConstantHashValue(633)
                    ' The reseed decides which step branch the next pass takes after its own XOR
                    ' at the top of the loop.
                    stepCode = Support.ValueSource.SeedKey(90)
                ' This branch runs no test and never returns. It only puts both variables back, so
                ' whatever point the chain had reached is discarded.
                Case -180
                    ' Restores exactly the entry values, restarting the test chain from its first
                    ' state.
                    state = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                    ' Both variables now hold their entry values, so the passes that follow repeat
                    ' those from the start of the call, given the same results from the helper
                    ' calls. If those opening passes lead back to this branch before any exit, the
                    ' loop keeps cycling.
                    stepCode = -4
                ' This -179 is a step code and has nothing to do with the state value -179 that
                ' runs the CHV(12) test. The two Select blocks branch on different variables,
                ' stepCode here and state in the inner block.
                Case -179
                    ' Advances the state the same way a failed test does, but without testing id.
                    state = state Xor ConstantTable2.ConstantHashValue(633)
                    ' This reseed is the same as the one at the end of Case -181. Given the same
                    ' SeedKey(90) result, the pass after either branch therefore takes the same
                    ' step branch.
                    stepCode = Support.ValueSource.SeedKey(90)
                ' Case Else also catches the entry value -4 Xor CHV(61) when it is none of the
                ' three listed codes. The first pass then only reseeds, and no id test runs until
                ' a later pass.
                Case Else
                    ' Any step code not listed above is replaced by the reseed value and tested
                    ' again on the next pass.
                    stepCode = Support.ValueSource.SeedKey(90)
            End Select
        Loop

' Reached only from state -179, so id is above the PivotSet key on every path into this label.
UpperTable:
        ' This single id is checked before the offset dispatch below. If it ever equalled one of
        ' the offset ids, this set would win and the offset case would become unreachable.
        If id = ConstantTable2.ConstantHashValue(149) Then
            ' In VB, Dim a(n - 1) creates n elements, indices 0 to n - 1; a bound of 5 - 1 gives
            ' indices 0 through 4. Every index constant written below must stay under this length,
            ' or the assignment throws IndexOutOfRangeException.
            Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
            ' The first slot holds the set's only text here. The remaining slots are filled with
            ' the empty string explicitly.
            items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1640609)
            ' An element of a new String array starts as Nothing. Assigning "" here means callers
            ' see an empty string in every slot listed, and Nothing only in slots that no line of
            ' the case writes.
            items(ConstantTable2.ConstantHashValue(1)) = ""
            ' Slots are written in a fixed order: CHV(0), CHV(1), CHV(2), CHV(12), CHV(7),
            ' CHV(15), CHV(8), CHV(6), CHV(24), CHV(25), CHV(4), CHV(3). Each set in the method
            ' writes a leading run of that order, cut off at a point tied to its length. Offset
            ' 121 alone appends CHV(31) after CHV(3).
            items(ConstantTable2.ConstantHashValue(2)) = ""
            items(ConstantTable2.ConstantHashValue(12)) = ""
            items(ConstantTable2.ConstantHashValue(7)) = ""
            items(ConstantTable2.ConstantHashValue(15)) = ""
            items(ConstantTable2.ConstantHashValue(8)) = ""
            items(ConstantTable2.ConstantHashValue(6)) = ""
            items(ConstantTable2.ConstantHashValue(24)) = ""
            items(ConstantTable2.ConstantHashValue(25)) = ""
            items(ConstantTable2.ConstantHashValue(4)) = ""
            items(ConstantTable2.ConstantHashValue(3)) = ""
            ' This set and offsets 2 and 3 of the CHV(158) base are the three sets in this part
            ' sized by CHV(31). Each holds one or two labels, followed by blank writes up to index
            ' CHV(3).
            Return items
        End If
        ' Case k matches id equal to this base plus k. For example, Case 3 is the id three above
        ' the base. Offsets outside 0 through 3 fall to the second base in Case Else.
        Select Case id - ConstantTable2.ConstantHashValue(158)
            Case 0
                ' The sets are not all the same length. The index constants written into arrays of
                ' one length also fix an order between the size constants: a length-CHV(31) array
                ' writes index CHV(3), a length-CHV(3) array writes CHV(4), then CHV(25), CHV(24),
                ' CHV(6), CHV(8) and CHV(15) follow the same way. Each size constant must exceed
                ' the largest index written into arrays of that size.
                Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                ' The entry text is fetched at call time for every set. Nothing in this method
                ' keeps a copy, so each call reads the entries again through StringTable.GetString
                ' and returns whatever those entries hold at that moment.
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1640594)
                ' Table entry 1640594 also appears as the second label of the offset-3 set.
                ' Changing its text changes both sets.
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1639177)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                items(ConstantTable2.ConstantHashValue(24)) = ""
                items(ConstantTable2.ConstantHashValue(25)) = ""
                items(ConstantTable2.ConstantHashValue(4)) = ""
                ' Offsets 0 and 1 both use length CHV(3) and write eleven slots. Offset 0 carries
                ' two labels and offset 1 carries one, and every other slot they write is blank.
                Return items
            Case 1
                ' Apart from its label count, this set has the same shape as offset 0. A caller
                ' telling the two apart has to look at slot CHV(1), which is blank here and
                ' labelled in offset 0.
                Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                ' Table entry 1646003 is shared with many middle-table sets. An edit to that entry
                ' shows up wherever those sets are used.
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1646003)
                items(ConstantTable2.ConstantHashValue(1)) = ""
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                items(ConstantTable2.ConstantHashValue(24)) = ""
                items(ConstantTable2.ConstantHashValue(25)) = ""
                items(ConstantTable2.ConstantHashValue(4)) = ""
                Return items
            ' Within this base only offsets 2 and 3 use length CHV(31), so only those two write
            ' index CHV(3). Given a base value B, an id of B + 2 returns this set and B + 3 the
            ' next one.
            Case 2
                Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                ' Offsets 2 and 3 start with the same entry. Offset 3 adds a second label and is
                ' otherwise identical in shape.
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1645952)
                items(ConstantTable2.ConstantHashValue(1)) = ""
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                items(ConstantTable2.ConstantHashValue(24)) = ""
                items(ConstantTable2.ConstantHashValue(25)) = ""
                items(ConstantTable2.ConstantHashValue(4)) = ""
                items(ConstantTable2.ConstantHashValue(3)) = ""
                Return items
            ' Entry 1640594 sits at CHV(0) in offset 0 but at CHV(1) here. A caller that reads one
            ' fixed slot therefore sees that text in only one of the two sets.
            Case 3
                Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1645952)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1640594)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                items(ConstantTable2.ConstantHashValue(24)) = ""
                items(ConstantTable2.ConstantHashValue(25)) = ""
                items(ConstantTable2.ConstantHashValue(4)) = ""
                items(ConstantTable2.ConstantHashValue(3)) = ""
                Return items
            ' Negative offsets land here too. If CHV(158) lies above CHV(12), an id between the
            ' two is passed on to the CHV(136) base rather than rejected. Visual Basic checks
            ' Integer arithmetic by default, so any subtraction feeding a Select here throws
            ' OverflowException if the difference leaves the Integer range.
            Case Else
                ' Only ids not matched above reach this second base, so if the two offset ranges
                ' ever overlapped, the first base would take the shared ids.
                Select Case id - ConstantTable2.ConstantHashValue(136)
                    ' Case k here matches id equal to the CHV(136) base plus k. Offsets 1, 3 and 5
                    ' have no case, and neither does any offset from 50 through 99, so those ids
                    ' fall through to Return Nothing.
                    Case 0
                        ' Like every set in this base sized by CHV(4), this one writes ten slots,
                        ' stopping at index CHV(25). Its three labels are all entries that no
                        ' later set in this base uses.
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1646074)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1642563)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1642673)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Entry 1642648, here in slot CHV(1), appears again in offset 19, where it
                    ' moves one slot later to CHV(2).
                    Case 2
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1642670)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1642648)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1642641)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    ' Offsets 4 and 20 share entries 1664827 and 1664819 in slots CHV(1) and
                    ' CHV(2). They differ in the first label and in length, CHV(8) here and CHV(4)
                    ' there.
                    Case 4
                        ' This set is sized by CHV(8), so per the size order only indices below
                        ' CHV(8) may be written here. Adding a seventh labelled slot would need a
                        ' larger size constant.
                        Dim items(ConstantTable2.ConstantHashValue(8) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1643005)
                        ' Entry 1664827 is reused as a label in several sets, including offsets
                        ' 16, 18, 19, 20 and 22, so its text cannot be changed for this set alone.
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664827)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1664819)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        ' With six writes ending at index CHV(15), this is the set with the fewest
                        ' writes in the upper table. A caller reading slot CHV(8) or any later
                        ' index written by the other sets must check Length first.
                        Return items
                    Case 6
                        ' Offset 32 builds an identical set from the same entry. The two are
                        ' separate cases, so a change to one does not carry over to the other.
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664782)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 7
                        ' The same two entries and length are returned for the middle-table id
                        ' equal to CHV(997). The two copies must be edited together to stay alike.
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        ' Entry 1664770 also opens offsets 9 and 120 and the CHV(997) set of the
                        ' middle table, so four sets start with the same text.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664770)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664773)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    ' Offsets 8 and 10 are the only sets in this base sized by CHV(6). Each writes
                    ' seven slots, ending at index CHV(8).
                    Case 8
                        Dim items(ConstantTable2.ConstantHashValue(6) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664892)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664870)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1664850)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        Return items
                    Case 9
                        ' This set and offset 120 both start with entries 1664770 and 1663033, but
                        ' in different slots and with different lengths.
                        Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664770)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1663033)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1663029)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        Return items
                    ' Offset 10 has the same length and the same three-label pattern as offset 8,
                    ' but the two sets share no entry.
                    Case 10
                        Dim items(ConstantTable2.ConstantHashValue(6) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1662989)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1663078)
                        ' Entry 1642641 closes the offset-2, offset-10 and offset-17 sets and is
                        ' the fourth label of offset 19.
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1642641)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        Return items
                    ' Offset 11 fills four labels, up to index CHV(12), then writes eight blanks.
                    ' Its first entry, 1670094, also opens offsets 24, 33 and 48, each of which is
                    ' sized by CHV(4) rather than CHV(31).
                    Case 11
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1670094)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1668153)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1668133)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1668099)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Entry 1668185 opens this set and offsets 25, 34 and 49. Only here is it
                    ' followed by a second label, and only here is the length CHV(4) instead of
                    ' CHV(31).
                    Case 12
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668185)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1668169)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Entry 1668243 opens offsets 13, 16, 18 and 26. Entry 1668230, in slot
                    ' CHV(1), recurs in offsets 21 and 23. This set therefore shares text with
                    ' five others.
                    Case 13
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668243)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1668230)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Entry 1668304 opens offsets 14, 19, 22 and 29. Entry 1657834, in slot
                    ' CHV(1), is shared with offset 17, where it sits in the same slot.
                    Case 14
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668304)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1657834)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1657826)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 15 lies between two other CHV(25)-length sets, offsets 14 and 17, but
                    ' shares no entry with either.
                    Case 15
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1655833)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1655829)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 16 writes four labels at length CHV(24), so its fourth label sits at
                    ' index CHV(12), followed by four blank writes ending at CHV(6). Entry 1655922
                    ' in slot CHV(1) is shared with offset 19 in the same slot.
                    Case 16
                        Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668243)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1655922)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1655916)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1664827)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        Return items
                    ' Offset 17 combines entries used elsewhere: 1657834 from offset 14 and
                    ' 1642641 from offsets 2, 10 and 19. Only its first label, 1655880, appears in
                    ' no other set of the method.
                    Case 17
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1655880)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1657834)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1642641)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 18 shares its first entry with offset 16. It shares its third,
                    ' 1661887, with offset 33, where that entry moves to slot CHV(1).
                    Case 18
                        Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668243)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664827)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1661887)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        Return items
                    ' Among offsets 0 to 49, offset 19 is the only set with five labels, and each
                    ' of those labels is also used by at least one other set. Its fifth label sits
                    ' at index CHV(7).
                    Case 19
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668304)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1655922)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1642648)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1642641)
                        items(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(1664827)
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Offset 20 uses length CHV(4), so its three labels are followed by seven
                    ' blank writes ending at CHV(25).
                    Case 20
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1661835)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664827)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1664819)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offset 21 differs from offset 13 only in its first entry. Both place 1668230
                    ' in slot CHV(1) at length CHV(4).
                    Case 21
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1661936)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1668230)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Entry 1683346 is also used by offsets 35, 37 and 46, always in slot CHV(2),
                    ' while here it sits at CHV(12). Code that looks for this text in one fixed
                    ' slot will miss it in one group or the other.
                    Case 22
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668304)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664827)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1660061)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1683346)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Offset 23 pairs its own first entry with 1668230, the same second label used
                    ' by offsets 13 and 21, but at length CHV(31) rather than CHV(4).
                    Case 23
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1681796)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1668230)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Offsets 24 and 33 both open with 1670094 at length CHV(4) and differ only in
                    ' slot CHV(1).
                    Case 24
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1670094)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1681953)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    Case 25
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        ' Offsets 25, 34 and 49 return the same single-label set at the same
                        ' length.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668185)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Offset 26 is entry 1668243 alone at length CHV(25). Offset 13 opens with the
                    ' same entry but adds a second label and uses CHV(4).
                    Case 26
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668243)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Entry 1682046 opens offsets 27, 37 and 44, all at length CHV(25). The three
                    ' differ in how many labels follow and in which entries those are.
                    Case 27
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1682046)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1682033)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1682084)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 28
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        ' Offsets 28, 38 and 45 return the same single-label set at the same
                        ' length.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1679838)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 29 holds entry 1668304 alone. The other sets starting with it,
                    ' offsets 14, 19 and 22, all add further labels.
                    Case 29
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668304)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offsets 30 and 39 both open with 1679891 at length CHV(3), this one with two
                    ' labels and offset 39 with three. They share nothing beyond that first entry.
                    Case 30
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1679891)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1679994)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 31
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        ' Offsets 31 and 40 return the same single-label set at the same length.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1680076)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 32
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664782)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 33
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1670094)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1661887)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    Case 34
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668185)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Offsets 35 and 46 return the same three entries in the same slots. Only the
                    ' length differs, CHV(4) here and CHV(25) there, so a caller reading Length
                    ' gets different sizes for matching text.
                    Case 35
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1680246)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1680292)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1683346)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offsets 36 and 47 repeat the pattern of 35 and 46: the single entry 1680329
                    ' at length CHV(4) here and at CHV(25) there.
                    Case 36
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1680329)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offset 44 is this set without its third label. Offset 22 shares its last two
                    ' entries, 1660061 and 1683346, but holds them at CHV(2) and CHV(12) instead
                    ' of CHV(1) and CHV(2).
                    Case 37
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1682046)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1660061)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1683346)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 38
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1679838)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Entry 1680326, in slot CHV(1), also appears in offset 48, again in slot
                    ' CHV(1).
                    Case 39
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1679891)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1680326)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1686565)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 40
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1680076)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    ' Offset 41 shares its second and third entries, 1686641 and 1686715, with
                    ' offset 0 of the CHV(1150) base in the middle table, in the same slots. Those
                    ' two texts therefore serve both tables.
                    Case 41
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1686654)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1686641)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1686715)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    ' None of the three entries of offset 42 is used by any other set in this
                    ' method.
                    Case 42
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1686684)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1686760)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1686746)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    ' Offsets 41, 42 and 43 are consecutive sets of length CHV(3). Offset 43
                    ' carries a single label where its two neighbours carry three.
                    Case 43
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1686864)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 44
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1682046)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1660061)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 45
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1679838)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 46
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1680246)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1680292)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1683346)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 47
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1680329)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 48 is the last case before the gap in offsets. Its third label,
                    ' 1687258, appears nowhere else in the method.
                    Case 48
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1670094)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1680326)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1687258)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    Case 49
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1668185)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' The offsets jump from 49 to 100 here. Every id whose offset is 50 through 99
                    ' returns Nothing.
                    Case 100
                        ' Only offsets 100 and 118 write five labels into a CHV(3)-length array.
                        ' With eleven writes in all, the last blank lands at index CHV(4).
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        ' Offsets 100 and 118 share their first, second and fifth entries and
                        ' differ only in the third and fourth.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1687320)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1685660)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1685637)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1685722)
                        items(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(1685818)
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 101
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        ' Offsets 101 and 119 return the same two labels at the same length.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685779)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1685783)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Entry 1685881 opens offsets 102, 117 and 122. Entry 1686641, in slot CHV(1),
                    ' recurs in offsets 121 and 122, which ties these sets to offset 41 as well.
                    Case 102
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685881)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1686641)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1685883)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1685871)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offsets 103, 104 and 116 all begin with 1685832 and contain 1671791. Here
                    ' 1671791 sits in slot CHV(2), while the other two hold it in CHV(1).
                    Case 103
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685832)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1674597)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1671791)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1671782)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offsets 104 and 116 share their first two entries and the length CHV(25).
                    ' Offset 104 adds a fourth label, 1697742, which offset 117 holds in slot
                    ' CHV(2).
                    Case 104
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685832)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1671791)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1671812)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1697742)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Entry 1695749, in slot CHV(1) here, reappears as the fifth label, at index
                    ' CHV(7), of offsets 121 and 122.
                    Case 105
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695777)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1695749)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' The single entry of offset 106 also opens offset 121, which adds four labels
                    ' and is the only set using the CHV(48) length.
                    Case 106
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695843)
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 125 repeats the first two entries of this set, and offset 124 reuses
                    ' its third. Both use length CHV(31) instead of CHV(25).
                    Case 107
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695837)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1695831)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1695926)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 124 begins with the two entries of this set and adds 1695926 from
                    ' offset 107. The first entry, 1695951, also opens offset 1 of the CHV(63)
                    ' base in the middle table.
                    Case 108
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695951)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1696251)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Entry 1696403 also opens offset 2 of the CHV(63) base, where it is paired
                    ' with 1646003 instead of this set's two further labels.
                    Case 109
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1696403)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1696725)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1696710)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offsets 110 and 111 likewise lend their first entries to offsets 3 and 4 of
                    ' the CHV(63) base. Offsets 107 to 111 here and 0 to 4 there therefore start
                    ' with the same texts in the same order.
                    Case 110
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1702990)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703076)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    Case 111
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703068)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703061)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' Offset 129 returns the first two entries of this set and offset 128 its
                    ' third, both at length CHV(31) instead of CHV(25).
                    Case 112
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703241)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703344)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1703312)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 128 repeats these two entries in the same slots and adds 1703312 from
                    ' offset 112.
                    Case 113
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703409)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703375)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' None of the three entries of offset 114 is used by any other set in the
                    ' method.
                    Case 114
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703469)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703577)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1703723)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' The two entries of offset 115 likewise appear only in this set.
                    Case 115
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703838)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1702000)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' The first two labels match offset 104. Only the third entry, 1702316,
                    ' differs, and this set stops there instead of adding a fourth label.
                    Case 116
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685832)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1671791)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1702316)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Offset 117 is one of the three sets that open with 1685881. Its third label,
                    ' 1697742, is the fourth label of offset 104.
                    Case 117
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685881)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1702345)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1697742)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1702523)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    Case 118
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1687320)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1685660)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1690685)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1690812)
                        items(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(1685818)
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    Case 119
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685779)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1685783)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    Case 120
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664770)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1691115)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1691236)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1663033)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    Case 121
                        ' This is the only set sized by CHV(48), and the only one that writes
                        ' index CHV(31). Because other sets use CHV(31) as a length, that index is
                        ' in range here only while CHV(48) exceeds CHV(31).
                        Dim items(ConstantTable2.ConstantHashValue(48) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695843)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1686641)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1671782)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1691463)
                        items(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(1695749)
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        items(ConstantTable2.ConstantHashValue(31)) = ""
                        Return items
                    ' Offsets 121 and 122 match in slots CHV(1), CHV(2) and CHV(7). They differ in
                    ' the first and fourth labels and in length, CHV(48) there and CHV(25) here,
                    ' so offset 122 writes no index beyond CHV(24).
                    Case 122
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1685881)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1686641)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1671782)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1689647)
                        items(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(1695749)
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 123
                        ' Every slot is blank, yet the caller still gets an array rather than
                        ' Nothing, so this offset counts as a known set with no visible labels.
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = ""
                        items(ConstantTable2.ConstantHashValue(1)) = ""
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 124
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695951)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1696251)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1695926)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    Case 125
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695837)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1695831)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' Offsets 126 and 127 use entries that appear nowhere else in the method, both
                    ' at length CHV(31).
                    Case 126
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1687814)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1687923)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1687895)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    Case 127
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1687984)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1688041)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    Case 128
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703409)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703375)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1703312)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    Case 129
                        Dim items(ConstantTable2.ConstantHashValue(31) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703241)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1703344)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        items(ConstantTable2.ConstantHashValue(3)) = ""
                        Return items
                    ' The three entries of offset 130 belong to it alone. From here to offset 134,
                    ' every set has length CHV(25).
                    Case 130
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1688260)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1693201)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1693324)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Entry 1707404, in slot CHV(1), is shared with offset 132, the next case.
                    Case 131
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1716184)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1707404)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1707467)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1707623)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Entry 1706006, in slot CHV(2) here, also sits in slot CHV(1) of offset 3 of
                    ' the CHV(1150) base in the middle table.
                    Case 132
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1707962)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1707404)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1706006)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' Entry 1706461, in slot CHV(1), is also the second label of offset 4 of the
                    ' CHV(1150) base.
                    Case 133
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1706150)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1706461)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1711616)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1711986)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' This is the last case of the CHV(136) base, and its second entry, 1710448,
                    ' is also the second label of offset 5 of the CHV(1150) base. Offsets above
                    ' 134 have no case and leave the Select with no match.
                    Case 134
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1710152)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1710448)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                End Select
        End Select
        ' Reached when id is above the PivotSet key but matches neither the single id check nor
        ' any offset case of either base.
        Return Nothing

' Reached only from state -176, so id is above the CHV(3274) threshold on every path into this
' label.
MiddleTable:
        ' At or below CHV(997), only the two exact ids below have sets. Every other id in this
        ' band returns Nothing without reaching the offset dispatch.
        If id <= ConstantTable2.ConstantHashValue(997) Then
            ' This key can only match if CHV(451) lies above CHV(3274) and at or below CHV(997).
            ' An id outside that band never reaches this test, because the -176 jump and the band
            ' check above both come first.
            If id = ConstantTable2.ConstantHashValue(451) Then
                ' The three entries of the CHV(451) set are used by no other set in the method.
                Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1710819)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1710928)
                items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1710983)
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                items(ConstantTable2.ConstantHashValue(24)) = ""
                items(ConstantTable2.ConstantHashValue(25)) = ""
                Return items
            End If
            ' This test runs inside the at-or-below branch, so CHV(997) is the top edge of the
            ' band. An id one above it skips both exact keys and goes on to the offset dispatch
            ' instead.
            If id = ConstantTable2.ConstantHashValue(997) Then
                Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1664770)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1664773)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                items(ConstantTable2.ConstantHashValue(24)) = ""
                items(ConstantTable2.ConstantHashValue(25)) = ""
                items(ConstantTable2.ConstantHashValue(4)) = ""
                Return items
            End If
            ' Ids in the lower band that are neither of the two keys above end here.
            Return Nothing
        End If
        ' Case k matches id equal to the CHV(63) base plus k, for k from 0 through 4. Offsets 1 to
        ' 4 all pair a different first label with the shared entry 1646003.
        Select Case id - ConstantTable2.ConstantHashValue(63)
            ' An offset that puts id at or below CHV(997) can never match in this dispatch,
            ' because such ids have already returned in the band check above.
            Case 0
                Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                ' The same three entries form the offset-107 set of the upper table, but that set
                ' is sized by CHV(25) while this one is sized by CHV(24).
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695837)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1695831)
                items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1695926)
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                Return items
            ' Offsets 1 to 4 share one shape: two labels at length CHV(24), then six blank writes
            ' ending at CHV(6). Only slot CHV(0) changes between them.
            Case 1
                Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1695951)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1646003)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                Return items
            Case 2
                Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1696403)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1646003)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                Return items
            Case 3
                Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1702990)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1646003)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                Return items
            Case 4
                Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1703068)
                items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1646003)
                items(ConstantTable2.ConstantHashValue(2)) = ""
                items(ConstantTable2.ConstantHashValue(12)) = ""
                items(ConstantTable2.ConstantHashValue(7)) = ""
                items(ConstantTable2.ConstantHashValue(15)) = ""
                items(ConstantTable2.ConstantHashValue(8)) = ""
                items(ConstantTable2.ConstantHashValue(6)) = ""
                Return items
            Case Else
                ' This Select has no Case Else. An id whose offset from CHV(1175) is not 0, 1 or 2
                ' goes on to the CHV(1150) dispatch below instead of returning.
                Select Case id - ConstantTable2.ConstantHashValue(1175)
                    ' Offset 0 here has the same shape as offsets 1 to 4 of the CHV(63) base, two
                    ' labels at length CHV(24) with 1646003 second.
                    Case 0
                        Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1731620)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1646003)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        Return items
                    ' Offset 1 carries four labels, and three of them are used nowhere else in the
                    ' method.
                    Case 1
                        Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1732263)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1732398)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1732458)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1732604)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        Return items
                    Case 2
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        ' Offsets 1 and 2 share entry 1732398 in the second slot but differ in
                        ' length.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1729406)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1732398)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1733575)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1723896)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                End Select
                ' This is tried only after the CHV(1175) dispatch found no match. If an id lies at
                ' offset 0 to 2 from CHV(1175) and also at offset 0 to 5 from CHV(1150), the
                ' earlier dispatch wins.
                Select Case id - ConstantTable2.ConstantHashValue(1150)
                    ' Any id reaching this dispatch is above CHV(997) and matched neither earlier
                    ' base. For example, an id equal to CHV(1150) plus 3 returns the CHV(8)-length
                    ' set below. That holds unless the same id also equals CHV(63) plus 0 to 4 or
                    ' CHV(1175) plus 0 to 2, in which case the earlier match wins.
                    Case 0
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        ' Offsets 0 and 1 share the same first entry. Offset 0 adds two more
                        ' labels and uses a different length.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1723972)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1686641)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1686715)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    ' This is one of only two middle-table sets sized by CHV(3), the other being
                    ' the CHV(997) set. Both write blanks up to index CHV(4).
                    Case 1
                        Dim items(ConstantTable2.ConstantHashValue(3) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1723972)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1646003)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        items(ConstantTable2.ConstantHashValue(4)) = ""
                        Return items
                    ' Entries 1722450 and 1722438 appear in offsets 2 and 3 in the same slots,
                    ' CHV(0) and CHV(2). Offset 3 changes only the middle entry and uses CHV(8) as
                    ' its length.
                    Case 2
                        Dim items(ConstantTable2.ConstantHashValue(25) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1722450)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1722454)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1722438)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        Return items
                    Case 3
                        Dim items(ConstantTable2.ConstantHashValue(8) - 1) As String
                        ' Offsets 2, 3 and 5 all start with entry 1722450. Offset 3 is sized by
                        ' CHV(8), so it may write no index at or above that constant.
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1722450)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1706006)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1722438)
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        Return items
                    ' Offset 4 pairs 1706461 from upper offset 133 with three entries of its own,
                    ' at length CHV(4).
                    Case 4
                        Dim items(ConstantTable2.ConstantHashValue(4) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1720608)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1706461)
                        items(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1720595)
                        items(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1720583)
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        items(ConstantTable2.ConstantHashValue(24)) = ""
                        items(ConstantTable2.ConstantHashValue(25)) = ""
                        Return items
                    ' This is the last offset of the CHV(1150) base. Ids beyond offset 5 leave
                    ' this Select with no match and reach the final Return Nothing.
                    Case 5
                        Dim items(ConstantTable2.ConstantHashValue(24) - 1) As String
                        items(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1722450)
                        items(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1710448)
                        items(ConstantTable2.ConstantHashValue(2)) = ""
                        items(ConstantTable2.ConstantHashValue(12)) = ""
                        items(ConstantTable2.ConstantHashValue(7)) = ""
                        items(ConstantTable2.ConstantHashValue(15)) = ""
                        items(ConstantTable2.ConstantHashValue(8)) = ""
                        items(ConstantTable2.ConstantHashValue(6)) = ""
                        Return items
                End Select
        End Select
        ' Reached when id is above CHV(997) but matches no offset in any of the three bases.
        Return Nothing

' Reached only when id equals CHV(2) exactly.
LowSet:
        ' The name differs from items because a method-level local that shares a name with a
        ' variable in a nested block is a compile error in VB.
        Dim lowItems(ConstantTable2.ConstantHashValue(3) - 1) As String
        ' LowSet reads one entry and writes blanks into the other ten slots, ending at index
        ' CHV(4). That is the same write pattern as offset 1 of the CHV(158) base.
        lowItems(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1641619)
        lowItems(ConstantTable2.ConstantHashValue(1)) = ""
        lowItems(ConstantTable2.ConstantHashValue(2)) = ""
        lowItems(ConstantTable2.ConstantHashValue(12)) = ""
        lowItems(ConstantTable2.ConstantHashValue(7)) = ""
        lowItems(ConstantTable2.ConstantHashValue(15)) = ""
        lowItems(ConstantTable2.ConstantHashValue(8)) = ""
        lowItems(ConstantTable2.ConstantHashValue(6)) = ""
        lowItems(ConstantTable2.ConstantHashValue(24)) = ""
        lowItems(ConstantTable2.ConstantHashValue(25)) = ""
        lowItems(ConstantTable2.ConstantHashValue(4)) = ""
        ' Unlike the offset tables, LowSet and PivotSet have no lookup after their label, so every
        ' path that reaches them returns an array.
        Return lowItems

' Reached only when id equals CHV(12), the same constant the upper-table test compares against.
PivotSet:
        ' The name differs from items because a method-level local that shares a name with a
        ' variable in a nested block is a compile error in VB.
        Dim pivotItems(ConstantTable2.ConstantHashValue(3) - 1) As String
        ' Entries 1641769, 1641772 and 1640633 are used only by this set.
        pivotItems(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(1641769)
        pivotItems(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1641772)
        pivotItems(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1640633)
        pivotItems(ConstantTable2.ConstantHashValue(12)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(7)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(15)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(8)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(6)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(24)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(25)) = ""
        pivotItems(ConstantTable2.ConstantHashValue(4)) = ""
        ' PivotSet and LowSet are the only sets built outside the table sections. Both use length
        ' CHV(3) and write blanks up to index CHV(4).
        Return pivotItems
    End Function
End Module
