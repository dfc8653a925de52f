''' <summary>
''' Turns an integer condition code into a small array of display strings, each looked up by numeric
''' id through StringTable.GetString, with every bound, offset base, array size and slot index
''' supplied by ConstantTable2.ConstantHashValue. Control runs through up to three tests in order: a
''' bound check on the code, then an outer Select on its offset from one base, then an inner Select
''' on its offset from a second base for codes the outer Select does not claim. Codes above the
''' bound go to a final equality test instead. The only output is the ByRef array. The module keeps
''' no state between calls, so a result depends only on the two arguments and on what those two
''' helpers return.
''' </summary>
Module LabelProvider

    ''' <summary>
    ''' Fills art with the message lines for condition code nno. nno is only read here and never
    ''' changed. When a code is matched, art is replaced by a new array and the caller's earlier
    ''' contents are discarded. When no code is matched, art is left exactly as passed in, so a
    ''' caller that reuses one array can show stale lines unless it clears the array first.
    ''' </summary>
    Public Sub FillDisplayLabels(ByRef nno As Integer, ByRef art() As String)

        ' Codes above ConstantHashValue(115) skip the whole table. Only the two codes tested in
        ' the ElseIf below can still produce lines.
        If nno <= ConstantTable2.ConstantHashValue(115) Then
            ' Cases are offsets from ConstantHashValue(8), not raw codes. A code below that base
            ' gives a negative offset, which falls through to Case Else.
            Select Case nno - ConstantTable2.ConstantHashValue(8)
                ' Select Case evaluates nno minus ConstantHashValue(8) once and runs only the
                ' first Case whose list contains that offset, so a code equal to
                ' ConstantHashValue(8) plus 5 runs Case 5 and nothing else. Each offset value
                ' appears in just one list of this Select, so the order of the Case blocks does
                ' not change which one runs. A value added to a second list would be shadowed by
                ' the earlier one.
                Case 0
                    ' ReDim without Preserve gives ConstantHashValue(6) elements, indices 0
                    ' through ConstantHashValue(6) - 1. Every index written below must stay under
                    ' that size. Slots that are not assigned stay Nothing, so code that reads art
                    ' must allow for empty entries.
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    ' Only this first assigned line varies among the three-line messages. The
                    ' other two lines are the same in every such case.
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3721046)
                    ' StringTable 3721040 and 3721107 end every three-line message, including the
                    ' inner table and the ElseIf branch. Changing either entry changes all of
                    ' them.
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    ' ConstantHashValue(8) is both the base subtracted from nno in the Select
                    ' above and the slot index of this last line. Each ConstantHashValue call is
                    ' made afresh, so the three slots depend only on what that helper returns for
                    ' the arguments 1, 7 and 8.
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Offsets 1 through 19 follow the Case 0 pattern exactly and differ only in the
                ' StringTable id written to slot ConstantHashValue(1). A new case in this style
                ' needs the ReDim and all three assignments, because the ReDim discards whatever
                ' was in art, and leaving out a closing line would leave that slot Nothing.
                Case 1
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3721089)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 2
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3721187)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 3
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719204)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 4
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719290)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 5
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719343)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 6
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719401)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 7
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719458)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 8
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719527)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 9
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719579)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 10
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719636)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 11
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719724)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 12
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719774)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 13
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719817)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 14
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719902)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 15
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3719961)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 16
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3720026)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 17
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3720076)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 18
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3720146)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Case 19 ends the unbroken run that starts at 0, and the next listed value is 21.
                ' Offset 20 is claimed by the empty Case further down, so a code at that offset
                ' neither gets lines here nor reaches the inner Select.
                Case 19
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726378)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' The first-line ids do not rise in step with the offset, for instance 3726459 at
                ' offset 21 and 3726445 at 22, so no id can be worked out from its offset and each
                ' must be read from its own case.
                Case 21
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726459)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 22
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726445)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 23
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726410)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 24
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726508)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 25
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726481)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 26
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726586)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 27
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726572)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 28
                    ' Offset 28 is the only case with a different layout. It is sized from
                    ' ConstantHashValue(47) instead of ConstantHashValue(6) and fills eight lines,
                    ' none shared with the other cases. Every index below must stay under
                    ' ConstantHashValue(47).
                    ReDim art(ConstantTable2.ConstantHashValue(47) - 1)
                    ' Slot ConstantHashValue(6) is written here, yet ConstantHashValue(6) is the
                    ' element count of each three-line array, which makes this slot one past their
                    ' last index. The write is valid only because this case's array is sized from
                    ' ConstantHashValue(47).
                    art(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3726556)
                    ' This case also fills the slots ConstantHashValue(1), (7) and (8) that the
                    ' three-line messages use, but with its own ids, so anything reading only
                    ' those three slots would see different text for offset 28 and would skip its
                    ' other five lines.
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726649)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3726626)
                    art(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3726611)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3726599)
                    ' These assignments are not in index order. Each line's slot comes only from
                    ' the ConstantHashValue argument on that line, so reordering the statements
                    ' moves no line, while changing an argument does.
                    art(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(3726694)
                    art(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(3726779)
                    art(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3726762)
                ' Offset 29 returns to the three-line layout. The length of art therefore depends
                ' on the code passed in, and any loop over it should take its bounds from art
                ' rather than from a fixed count.
                Case 29
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726739)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Offsets 30 and 31 produce the same lines as 32 and 33 below, all using
                ' StringTable 3726724.
                Case 30, 31
                    ' As in every case that produces lines, the ReDim runs before the assignments.
                    ' Swapped, the writes would go into whatever array the caller passed, possibly
                    ' Nothing, and the ReDim would then discard them.
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726724)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Since offsets 30 through 33 produce identical lines, editing either list alone
                ' gives that pair its own message and leaves the other pair as it was.
                Case 32, 33
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726724)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Offsets 34, 35 and 36 fall between Case 33 and Case 37. The empty Case below
                ' catches them, so they never reach the inner Select.
                Case 37
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726799)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 38
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726858)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 39
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3726917)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Each four-offset group shares a single first line: 3727100 here, then 3727165,
                ' 3727214 and 3727255 for the next three groups.
                Case 40, 41, 42, 43
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3727100)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 44, 45, 46, 47
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3727165)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 48, 49, 50, 51
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3727214)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                Case 52, 53, 54, 55
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3727255)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' Offset 56, just after the last four-offset group, is one of the empty-Case
                ' values, so Case 57 is the next offset that produces output.
                Case 57
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3727313)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' 58 is the highest offset the outer Select lists. Any code above the base plus 58
                ' that is still within the ConstantHashValue(115) bound goes to Case Else and the
                ' inner lookup.
                Case 58
                    ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                    art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725355)
                    art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                    art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                ' These offsets are matched only so they skip the inner lookup. They leave art
                ' unchanged, just as an unknown code would.
                Case 20, 34, 35, 36, 56
                ' Any other code up to the ConstantHashValue(115) bound is tested again as an
                ' offset from ConstantHashValue(472). This includes codes below
                ' ConstantHashValue(8) and offsets between 1 and 58 that no case above covers. The
                ' inner table is therefore reachable only for codes that also pass that bound.
                Case Else
                    ' The inner test expression is evaluated once on entry. Outer cases take
                    ' precedence: a code whose outer offset is listed anywhere above, the empty
                    ' Case included, never reaches this Select, even if its offset from
                    ' ConstantHashValue(472) would match a case here.
                    Select Case nno - ConstantTable2.ConstantHashValue(472)
                        ' Offsets 0, 1 and 2 from ConstantHashValue(472) share one first line,
                        ' StringTable 3725435.
                        Case 0, 1, 2
                            ' For example, a code equal to ConstantHashValue(472) plus 1 goes
                            ' through the outer Case Else, gets inner offset 1 and receives this
                            ' array, the same one given for inner offsets 0 and 2.
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725435)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        ' This first line, StringTable 3725464, is also used by the ElseIf branch
                        ' for codes above the bound. Changing it affects both paths.
                        Case 3
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725464)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        ' Offsets 5, 6 and 7 each have their own first line. Offset 4, between 3
                        ' and 5, is one of the listed values that produce no lines.
                        Case 5
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725539)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        Case 6
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725614)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        Case 7
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725648)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        ' Offset 9 comes after offset 8, which like offset 4 produces no lines.
                        Case 9
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725709)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        ' 10 is the highest inner offset handled. Each offset from 0 to 10 is
                        ' listed, either with lines or in the empty Case 4, 8.
                        Case 10
                            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
                            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725877)
                            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
                            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
                        ' Offsets 4 and 8 are listed on purpose, and like Case Else they leave art
                        ' as the caller passed it.
                        Case 4, 8
                        ' Negative inner offsets and any offset above 10 end here and return with
                        ' art as passed in. A code above the bound that matches neither ElseIf
                        ' value gets the same outcome.
                        Case Else
                    End Select
            End Select
        ElseIf nno = ConstantTable2.ConstantHashValue(3194) OrElse nno = ConstantTable2.ConstantHashValue(1465) Then
            ' Reached only for codes above the ConstantHashValue(115) bound that equal
            ' ConstantHashValue(3194) or ConstantHashValue(1465). Both get the same three lines as
            ' inner offset 3. Any other code above the bound leaves art unchanged.
            ReDim art(ConstantTable2.ConstantHashValue(6) - 1)
            ' OrElse in the ElseIf condition stops at the first comparison that holds, so when nno
            ' equals ConstantHashValue(3194), ConstantHashValue(1465) is not called. Either code
            ' yields this same array.
            art(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3725464)
            art(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3721040)
            ' This is the last write to art on any path. No code runs after the If, so whatever
            ' the branch taken left in art is what the caller receives.
            art(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3721107)
        End If
    End Sub

End Module
