Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.IO.File
Imports System.Math

Partial Module ButtonSetLoader
    ''' <summary>
    ''' Returns the button labels for setId as a new array, or Nothing when setId matches no entry.
    ''' Each matching call allocates its own array, so a caller can change the returned array
    ''' without affecting later calls.
    ''' </summary>
    Public Function BuildStringTable(ByVal setId As Integer) As String()
        ' Every exit passes through L119, so any path that never assigns result returns this
        ' initial Nothing.
        Dim result As String() = Nothing
        ' key is set once from setId and never written again, so the tests at L5, L7 and L9 and
        ' every offset Select compare the same value, however many times control circles through
        ' L0 to L3 before a lookup block is chosen.
        Dim key As Integer = setId
        ' stateA picks which lookup block runs (L4 to L8). stateB decides whether L1 tests stateA,
        ' restarts from L3, or applies another XOR to stateA first.
        Dim stateA As Integer
        ' stateA and stateB are locals with no module-level copy, so nothing from one call's
        ' dispatch carries into the next. The path a setId takes depends on the key and on the
        ' ConstantTable2 and SampleSizeCalculator2 values read during the call.
        Dim stateB As Integer
        ' Execution starts at L3, not L0, so stateA is first loaded from SelectConstant(73) before
        ' any XOR touches it.
        GoTo L3
' L0 is reached from the miss branches of L4, L5, L6 and L7 and from Case 183. It never reads key;
' it only changes which lookup block the next dispatch selects.
L0:
        ' Each pass through L0 flips stateA by XOR with ConstantHashValue(678), and two passes
        ' cancel. A block that stores a literal here is therefore tested as that literal Xor the
        ' entry, e.g. -27 Xor ConstantHashValue(678) after the L4 miss.
        stateA = stateA Xor ConstantTable2.ConstantHashValue(678)
        ' Going on to L2 instead of straight to L1 replaces stateB with ConstantHashValue(458)
        ' first. After any flip, the next L1 test therefore sees ConstantHashValue(458) Xor
        ' ConstantHashValue(52), not the stateB value that sent control to L0.
        GoTo L2
L1:
        ' stateB is XORed with ConstantHashValue(52) on every arrival. The value tested is 26, 24
        ' or ConstantHashValue(458) combined with that entry, depending on whether control came
        ' from L3, the inner miss below, or L2.
        stateB = stateB Xor ConstantTable2.ConstantHashValue(52)
        ' A stateB that matches none of 181, 182 or 183 falls past End Select into L2, which
        ' reloads stateB and loops again. 181 restarts from the initial state, and 183 first sends
        ' stateA through another XOR at L0.
        Select Case stateB
            ' Arriving here resets both states to their starting values. Any flips stateA took at
            ' L0 are discarded, and the next dispatch repeats the first one taken from L3.
            Case 181
                GoTo L3
            ' Only this case reads stateA. Cases 181 and 183 only move state, and control leaves
            ' the loop for a lookup block only through the five inner GoTo lines below.
            Case 182
                ' Only stateA values -178 to -174 leave the loop, selecting L4, L5, L6, L7 and L8
                ' in that order.
                Select Case stateA
                    ' Worked path: if SelectConstant(73) returned -178 and 26 Xor
                    ' ConstantHashValue(52) came to 182, a call would go L3, L1, this case, then
                    ' L4 with no flip. After an L4 miss stateA becomes -27 and L0 flips it, so L4
                    ' is selected again only if -27 Xor ConstantHashValue(678) equals -178.
                    Case -178
                        GoTo L4
                    Case -177
                        GoTo L5
                    Case -176
                        GoTo L6
                    Case -175
                        GoTo L7
                    Case -174
                        ' L8 ends the call with Nothing and builds no array. A stateA of -174 is
                        ' therefore a way out of the loop that never consults a table.
                        GoTo L8
                End Select
                ' With no matching stateA, the next L1 pass recomputes stateB from 24 and leaves
                ' stateA as it is.
                stateB = 24
                GoTo L1
            ' The flip at L0 is its own inverse (X Xor C Xor C = X). An even number of passes
            ' through this case leaves stateA as it was, and an odd number leaves it flipped once.
            Case 183
                GoTo L0
        End Select
L2:
        ' L2 always overwrites stateB, discarding whatever value led here.
        stateB = ConstantTable2.ConstantHashValue(458)
        ' L2 sets the same stateB on every visit, so every L1 arrival from L2 tests one value that
        ' stays fixed for the whole call. Which of the three cases that arrival matches cannot
        ' change between passes; only stateA can.
        GoTo L1
' L3 is the entry point and the only place stateA is loaded from outside this function. It is also
' where Case 181 sends control to start over.
L3:
        ' Which block the first dispatch reaches depends on SelectConstant(73) together with
        ' ConstantTable2 entries 52, 458 and 678. Changing any of them changes the path for every
        ' key.
        stateA = SampleSizeCalculator2.SelectConstant(73)
        ' 26 is a seed, not the tested value. L1 XORs it with ConstantHashValue(52) before the
        ' Select, so changing either number changes which case the first pass takes.
        stateB = 26
        GoTo L1
' L4 is entered only through the Case -178 jump. It is the first of three range blocks that
' subtract a base from key and switch on the difference.
L4:
        ' Offsets 0, 3 and 4 from ConstantHashValue(767) build labels, and offsets 1 and 2 return
        ' Nothing. Any other key re-enters the loop with a new stateA. The subtraction is checked
        ' Integer arithmetic unless the project turns integer overflow checks off. A key whose
        ' difference from the base leaves the Integer range then throws OverflowException instead
        ' of returning Nothing.
        Select Case key - ConstantTable2.ConstantHashValue(767)
            ' Reached for key equal to ConstantHashValue(767) itself.
            Case 0
                ' Every block writes slots in the same order of ConstantHashValue entries: 0, 1,
                ' 2, 12, 7, 15, 8, 6, 24, 25, 4, 3, 31. Its length comes from the entry right
                ' after its last written slot in that order. Here the writes stop at entry 3 and
                ' the length is entry 31. Keep that pairing when adding or removing a slot. A
                ' write at an index at or beyond the length throws IndexOutOfRangeException, and a
                ' slot inside the length that is never written stays Nothing rather than "".
                Dim labels1 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
                ' Labels fill the leading slots. The remaining slots are set to "" explicitly, so
                ' callers see empty strings there, not Nothing.
                labels1(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2254652)
                ' Of the slots written here, only the entry-0 slot holds a label. L10 builds a
                ' similar one-label set from a different StringTable id, sized from entry 3 rather
                ' than 31.
                labels1(ConstantTable2.ConstantHashValue(1)) = ""
                labels1(ConstantTable2.ConstantHashValue(2)) = ""
                labels1(ConstantTable2.ConstantHashValue(12)) = ""
                labels1(ConstantTable2.ConstantHashValue(7)) = ""
                labels1(ConstantTable2.ConstantHashValue(15)) = ""
                labels1(ConstantTable2.ConstantHashValue(8)) = ""
                labels1(ConstantTable2.ConstantHashValue(6)) = ""
                labels1(ConstantTable2.ConstantHashValue(24)) = ""
                labels1(ConstantTable2.ConstantHashValue(25)) = ""
                labels1(ConstantTable2.ConstantHashValue(4)) = ""
                labels1(ConstantTable2.ConstantHashValue(3)) = ""
                ' result is assigned only after every slot has been written. If a write throws
                ' part way, for example on an index outside the length, the exception propagates
                ' and no partly filled array is returned.
                result = labels1
                ' This jump is needed. Without it, control would leave the Select at End Select
                ' and run on into L5, testing the key again.
                GoTo L119
            ' key = ConstantHashValue(767) + 3. Cases match by value, not by the order they are
            ' listed in, so having Cases 1 and 2 after Case 4 does not change which block runs.
            Case 3
                ' Offset 3 is sized from entry 48 and writes through entry 31, one slot more than
                ' offsets 0 and 4.
                Dim labels2 As String() = New String(ConstantTable2.ConstantHashValue(48) - 1) {}
                labels2(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2254625)
                ' The entry-1 slot stays blank while the entry-2 slot carries a label. A caller
                ' that stopped at the first blank would miss the second label of this set.
                labels2(ConstantTable2.ConstantHashValue(1)) = ""
                labels2(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2252904)
                labels2(ConstantTable2.ConstantHashValue(12)) = ""
                labels2(ConstantTable2.ConstantHashValue(7)) = ""
                labels2(ConstantTable2.ConstantHashValue(15)) = ""
                labels2(ConstantTable2.ConstantHashValue(8)) = ""
                labels2(ConstantTable2.ConstantHashValue(6)) = ""
                labels2(ConstantTable2.ConstantHashValue(24)) = ""
                labels2(ConstantTable2.ConstantHashValue(25)) = ""
                labels2(ConstantTable2.ConstantHashValue(4)) = ""
                labels2(ConstantTable2.ConstantHashValue(3)) = ""
                labels2(ConstantTable2.ConstantHashValue(31)) = ""
                result = labels2
                GoTo L119
            ' key = ConstantHashValue(767) + 4. Two labels fill the entry-0 and entry-1 slots,
            ' with the same length and write range as offset 0.
            Case 4
                Dim labels3 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
                labels3(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2252888)
                labels3(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2252982)
                labels3(ConstantTable2.ConstantHashValue(2)) = ""
                labels3(ConstantTable2.ConstantHashValue(12)) = ""
                labels3(ConstantTable2.ConstantHashValue(7)) = ""
                labels3(ConstantTable2.ConstantHashValue(15)) = ""
                labels3(ConstantTable2.ConstantHashValue(8)) = ""
                labels3(ConstantTable2.ConstantHashValue(6)) = ""
                labels3(ConstantTable2.ConstantHashValue(24)) = ""
                labels3(ConstantTable2.ConstantHashValue(25)) = ""
                labels3(ConstantTable2.ConstantHashValue(4)) = ""
                labels3(ConstantTable2.ConstantHashValue(3)) = ""
                result = labels3
                GoTo L119
            Case 1
                ' Offsets 1 and 2 jump straight to the exit with result unset, so they return
                ' Nothing without trying any other range.
                GoTo L119
            Case 2
                GoTo L119
            Case Else
                ' The stored value only takes effect after the XOR at L0. The next block is
                ' whichever of L4 to L8 that -27 Xor ConstantHashValue(678) selects.
                stateA = -27
                ' This is the only exit from L4 that goes back to the loop. Every matched offset,
                ' including the Nothing cases 1 and 2, ends the call at L119.
                GoTo L0
        End Select
' Unlike the range blocks, L5 tests one key for equality and jumps to a block placed after the L9
' tables. L10 can be reached only through this jump.
L5:
        ' Exactly one key value is handled here, and it builds the single-label set at L10.
        If key = ConstantTable2.ConstantHashValue(2) Then
            GoTo L10
        End If
        ' Any other key goes back to the loop with stateA = -5, which is XORed at L0 before it is
        ' tested.
        stateA = -5
        ' The -5 path follows the same flip as every other miss. -5 Xor ConstantHashValue(678)
        ' must be one of -178 to -174, when stateB next reaches 182, for any block to run.
        GoTo L0
' L6 is the second range block. Like L4 it subtracts a base, so the same checked Integer
' subtraction and OverflowException rule applies to keys far from ConstantHashValue(158).
L6:
        ' Offsets 0 to 3 from ConstantHashValue(158) build labels here. Other keys re-enter the
        ' loop with stateA = -25.
        Select Case key - ConstantTable2.ConstantHashValue(158)
            ' key = ConstantHashValue(158). The StringTable id in the entry-0 slot appears again
            ' second in offset 3 and fourth, in the entry-12 slot, of the L14 set.
            Case 0
                ' Offsets 0 and 1 are sized from entry 3 and write through entry 4. Offsets 2 and
                ' 3 are sized from entry 31 and write through entry 3, one slot longer.
                Dim labels4 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
                labels4(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2248103)
                ' The id 2248208 appears nowhere else in this function, so changing it affects
                ' only this set.
                labels4(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248208)
                labels4(ConstantTable2.ConstantHashValue(2)) = ""
                labels4(ConstantTable2.ConstantHashValue(12)) = ""
                labels4(ConstantTable2.ConstantHashValue(7)) = ""
                labels4(ConstantTable2.ConstantHashValue(15)) = ""
                labels4(ConstantTable2.ConstantHashValue(8)) = ""
                labels4(ConstantTable2.ConstantHashValue(6)) = ""
                labels4(ConstantTable2.ConstantHashValue(24)) = ""
                labels4(ConstantTable2.ConstantHashValue(25)) = ""
                labels4(ConstantTable2.ConstantHashValue(4)) = ""
                result = labels4
                GoTo L119
            ' key = ConstantHashValue(158) + 1, a single label. The id 2248206 fills the entry-1
            ' slot of many later sets, such as L33, L49 and L56, but here it sits in the entry-0
            ' slot.
            Case 1
                Dim labels5 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
                labels5(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2248206)
                labels5(ConstantTable2.ConstantHashValue(1)) = ""
                labels5(ConstantTable2.ConstantHashValue(2)) = ""
                labels5(ConstantTable2.ConstantHashValue(12)) = ""
                labels5(ConstantTable2.ConstantHashValue(7)) = ""
                labels5(ConstantTable2.ConstantHashValue(15)) = ""
                labels5(ConstantTable2.ConstantHashValue(8)) = ""
                labels5(ConstantTable2.ConstantHashValue(6)) = ""
                labels5(ConstantTable2.ConstantHashValue(24)) = ""
                labels5(ConstantTable2.ConstantHashValue(25)) = ""
                labels5(ConstantTable2.ConstantHashValue(4)) = ""
                result = labels5
                GoTo L119
            ' key = ConstantHashValue(158) + 2. One label, but the longer entry-31 length, so the
            ' writes run on through entry 3 instead of stopping at entry 4.
            Case 2
                Dim labels6 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
                labels6(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2248197)
                labels6(ConstantTable2.ConstantHashValue(1)) = ""
                labels6(ConstantTable2.ConstantHashValue(2)) = ""
                labels6(ConstantTable2.ConstantHashValue(12)) = ""
                labels6(ConstantTable2.ConstantHashValue(7)) = ""
                labels6(ConstantTable2.ConstantHashValue(15)) = ""
                labels6(ConstantTable2.ConstantHashValue(8)) = ""
                labels6(ConstantTable2.ConstantHashValue(6)) = ""
                labels6(ConstantTable2.ConstantHashValue(24)) = ""
                labels6(ConstantTable2.ConstantHashValue(25)) = ""
                labels6(ConstantTable2.ConstantHashValue(4)) = ""
                labels6(ConstantTable2.ConstantHashValue(3)) = ""
                result = labels6
                GoTo L119
            ' key = ConstantHashValue(158) + 3, the last offset L6 handles. Key base + 4 goes to
            ' Case Else.
            Case 3
                Dim labels7 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
                ' Offset 3 keeps the first label of offset 2 and adds, second, the label that
                ' offset 0 shows first.
                labels7(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2248197)
                labels7(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248103)
                labels7(ConstantTable2.ConstantHashValue(2)) = ""
                labels7(ConstantTable2.ConstantHashValue(12)) = ""
                labels7(ConstantTable2.ConstantHashValue(7)) = ""
                labels7(ConstantTable2.ConstantHashValue(15)) = ""
                labels7(ConstantTable2.ConstantHashValue(8)) = ""
                labels7(ConstantTable2.ConstantHashValue(6)) = ""
                labels7(ConstantTable2.ConstantHashValue(24)) = ""
                labels7(ConstantTable2.ConstantHashValue(25)) = ""
                labels7(ConstantTable2.ConstantHashValue(4)) = ""
                labels7(ConstantTable2.ConstantHashValue(3)) = ""
                result = labels7
                GoTo L119
            Case Else
                ' Misses re-enter the loop with different literals (-27, -25, -6, -5). XOR with
                ' one constant keeps distinct values distinct, so no two of these misses can flip
                ' to the same stateA.
                stateA = -25
                GoTo L0
        End Select
' L7 is a gate, not a table. It compares key with one bound and either hands over to L9 or returns
' to the loop, and it builds nothing itself.
L7:
        ' Keys at or below ConstantHashValue(843) are not handled by L9. They re-enter the loop
        ' with stateA = -6.
        If key > ConstantTable2.ConstantHashValue(843) Then
            ' Worked boundaries: key = ConstantHashValue(843) fails the strict test and takes the
            ' -6 path, while key = ConstantHashValue(843) + 1 goes on to L9.
            GoTo L9
        End If
        stateA = -6
        GoTo L0
' No key test happens here. Which calls end at L8 depends only on how the state loop brings stateA
' to -174.
L8:
        ' Reaching L8 returns Nothing directly.
        GoTo L119
' L9 is entered only from L7, so every key here already exceeds ConstantHashValue(843). The If
' below splits the keys at ConstantHashValue(814) into the lower two-table range and the upper
' range.
L9:
        ' Keys above ConstantHashValue(843) and at most ConstantHashValue(814) use the two offset
        ' tables below. Larger keys use the ConstantHashValue(451) and ConstantHashValue(63)
        ' tables after End If.
        If key <= ConstantTable2.ConstantHashValue(814) Then
            ' The ConstantHashValue(136) table is tried first. If its offsets 0 to 15 cover the
            ' same keys as the ConstantHashValue(735) table, the first table wins for those keys.
            Select Case key - ConstantTable2.ConstantHashValue(136)
                ' Worked example: key = ConstantHashValue(136) + 7 gives 7 and jumps to L18. Key +
                ' 16 matches nothing here and moves on to the second Select.
                Case 0
                    GoTo L11
                Case 1
                    GoTo L12
                Case 2
                    GoTo L13
                Case 3
                    GoTo L14
                Case 4
                    GoTo L15
                Case 5
                    GoTo L16
                Case 6
                    GoTo L17
                Case 7
                    GoTo L18
                Case 8
                    GoTo L19
                Case 9
                    GoTo L20
                Case 10
                    GoTo L21
                Case 11
                    GoTo L22
                Case 12
                    GoTo L23
                Case 13
                    GoTo L24
                Case 14
                    GoTo L25
                Case 15
                    GoTo L26
            End Select
            ' The second table is consulted only when the first found no offset. Offsets 13, 14,
            ' 18 and 23 have no case.
            Select Case key - ConstantTable2.ConstantHashValue(735)
                Case 0
                    ' Worked example: key = ConstantHashValue(735) + 16 passes over the missing
                    ' offsets 13 and 14 and jumps to L41. Key + 27 matches nothing and reaches the
                    ' exit below.
                    GoTo L27
                Case 1
                    GoTo L28
                Case 2
                    GoTo L29
                Case 3
                    GoTo L30
                Case 4
                    GoTo L31
                Case 5
                    GoTo L32
                Case 6
                    GoTo L33
                Case 7
                    GoTo L34
                Case 8
                    GoTo L35
                Case 9
                    GoTo L36
                Case 10
                    GoTo L37
                Case 11
                    GoTo L38
                Case 12
                    GoTo L39
                Case 15
                    GoTo L40
                Case 16
                    GoTo L41
                Case 17
                    GoTo L42
                Case 19
                    GoTo L43
                Case 20
                    GoTo L44
                Case 21
                    GoTo L45
                Case 22
                    GoTo L46
                Case 24
                    GoTo L47
                Case 25
                    GoTo L48
                Case 26
                    GoTo L49
            End Select
            ' A key in this range that neither table handles returns Nothing here.
            GoTo L119
        End If
        ' Offsets 0 to 5 from ConstantHashValue(451) build labels inline. Every other key is
        ' looked up against ConstantHashValue(63) in Case Else.
        Select Case key - ConstantTable2.ConstantHashValue(451)
            ' key = ConstantHashValue(451). Three labels fill the first three slots, and the
            ' length comes from entry 25 with writes through entry 24.
            Case 0
                Dim labels8 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
                labels8(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2288721)
                labels8(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2289247)
                labels8(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2289334)
                labels8(ConstantTable2.ConstantHashValue(12)) = ""
                labels8(ConstantTable2.ConstantHashValue(7)) = ""
                labels8(ConstantTable2.ConstantHashValue(15)) = ""
                labels8(ConstantTable2.ConstantHashValue(8)) = ""
                labels8(ConstantTable2.ConstantHashValue(6)) = ""
                labels8(ConstantTable2.ConstantHashValue(24)) = ""
                result = labels8
                GoTo L119
            Case 1
                ' Offset 1 differs from offset 0 only in its first label, and it is sized from
                ' entry 48 instead of 25.
                Dim labels9 As String() = New String(ConstantTable2.ConstantHashValue(48) - 1) {}
                ' The second and third ids here match offset 0's. Each block fetches its own
                ' strings, so changing an id in one block leaves the other block's labels
                ' unchanged.
                labels9(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289294)
                labels9(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2289247)
                labels9(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2289334)
                labels9(ConstantTable2.ConstantHashValue(12)) = ""
                labels9(ConstantTable2.ConstantHashValue(7)) = ""
                labels9(ConstantTable2.ConstantHashValue(15)) = ""
                labels9(ConstantTable2.ConstantHashValue(8)) = ""
                labels9(ConstantTable2.ConstantHashValue(6)) = ""
                labels9(ConstantTable2.ConstantHashValue(24)) = ""
                labels9(ConstantTable2.ConstantHashValue(25)) = ""
                labels9(ConstantTable2.ConstantHashValue(4)) = ""
                labels9(ConstantTable2.ConstantHashValue(3)) = ""
                labels9(ConstantTable2.ConstantHashValue(31)) = ""
                result = labels9
                GoTo L119
            Case 2
                ' Offset 2 keeps the first label of offset 1 but replaces the second and third.
                Dim labels10 As String() = New String(ConstantTable2.ConstantHashValue(48) - 1) {}
                labels10(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289294)
                ' 2250632 is also the second label of the L28 and L102 sets.
                labels10(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250632)
                labels10(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2289345)
                labels10(ConstantTable2.ConstantHashValue(12)) = ""
                labels10(ConstantTable2.ConstantHashValue(7)) = ""
                labels10(ConstantTable2.ConstantHashValue(15)) = ""
                labels10(ConstantTable2.ConstantHashValue(8)) = ""
                labels10(ConstantTable2.ConstantHashValue(6)) = ""
                labels10(ConstantTable2.ConstantHashValue(24)) = ""
                labels10(ConstantTable2.ConstantHashValue(25)) = ""
                labels10(ConstantTable2.ConstantHashValue(4)) = ""
                labels10(ConstantTable2.ConstantHashValue(3)) = ""
                labels10(ConstantTable2.ConstantHashValue(31)) = ""
                result = labels10
                GoTo L119
            ' key = ConstantHashValue(451) + 3, with two labels and length entry 31. Its second
            ' id, 2244708, is also a label of the L15 and L16 sets.
            Case 3
                Dim labels11 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
                labels11(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289452)
                labels11(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244708)
                labels11(ConstantTable2.ConstantHashValue(2)) = ""
                labels11(ConstantTable2.ConstantHashValue(12)) = ""
                labels11(ConstantTable2.ConstantHashValue(7)) = ""
                labels11(ConstantTable2.ConstantHashValue(15)) = ""
                labels11(ConstantTable2.ConstantHashValue(8)) = ""
                labels11(ConstantTable2.ConstantHashValue(6)) = ""
                labels11(ConstantTable2.ConstantHashValue(24)) = ""
                labels11(ConstantTable2.ConstantHashValue(25)) = ""
                labels11(ConstantTable2.ConstantHashValue(4)) = ""
                labels11(ConstantTable2.ConstantHashValue(3)) = ""
                result = labels11
                GoTo L119
            ' key = ConstantHashValue(451) + 4, with three labels. Of the six inline cases, only
            ' this set is sized from entry 4.
            Case 4
                Dim labels12 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                labels12(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289447)
                labels12(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2289429)
                labels12(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2289410)
                labels12(ConstantTable2.ConstantHashValue(12)) = ""
                labels12(ConstantTable2.ConstantHashValue(7)) = ""
                labels12(ConstantTable2.ConstantHashValue(15)) = ""
                labels12(ConstantTable2.ConstantHashValue(8)) = ""
                labels12(ConstantTable2.ConstantHashValue(6)) = ""
                labels12(ConstantTable2.ConstantHashValue(24)) = ""
                labels12(ConstantTable2.ConstantHashValue(25)) = ""
                result = labels12
                GoTo L119
            ' key = ConstantHashValue(451) + 5, the last inline case, with two labels and length
            ' entry 3. Key = base + 6 moves on to the ConstantHashValue(63) lookup in Case Else.
            Case 5
                Dim labels13 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
                labels13(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289534)
                labels13(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2289517)
                labels13(ConstantTable2.ConstantHashValue(2)) = ""
                labels13(ConstantTable2.ConstantHashValue(12)) = ""
                labels13(ConstantTable2.ConstantHashValue(7)) = ""
                labels13(ConstantTable2.ConstantHashValue(15)) = ""
                labels13(ConstantTable2.ConstantHashValue(8)) = ""
                labels13(ConstantTable2.ConstantHashValue(6)) = ""
                labels13(ConstantTable2.ConstantHashValue(24)) = ""
                labels13(ConstantTable2.ConstantHashValue(25)) = ""
                labels13(ConstantTable2.ConstantHashValue(4)) = ""
                result = labels13
                GoTo L119
            ' A key whose offset from ConstantHashValue(451) is 0 to 5 never reaches this lookup,
            ' even if its offset from ConstantHashValue(63) would also be a handled case.
            Case Else
                ' Offsets 9, 36 to 39 and 48 to 99 have no case and return Nothing. Offset 125 is
                ' the highest handled.
                Select Case key - ConstantTable2.ConstantHashValue(63)
                    Case 0
                        ' Worked example: key = ConstantHashValue(63) + 9 matches no case and
                        ' reaches the GoTo after End Select, while key = ConstantHashValue(63) +
                        ' 10 goes to L59.
                        GoTo L50
                    Case 1
                        GoTo L51
                    Case 2
                        GoTo L52
                    Case 3
                        GoTo L53
                    Case 4
                        GoTo L54
                    Case 5
                        GoTo L55
                    Case 6
                        GoTo L56
                    Case 7
                        GoTo L57
                    Case 8
                        GoTo L58
                    Case 10
                        GoTo L59
                    Case 11
                        GoTo L60
                    Case 12
                        GoTo L61
                    Case 13
                        GoTo L62
                    Case 14
                        GoTo L63
                    Case 15
                        GoTo L64
                    Case 16
                        GoTo L65
                    Case 17
                        GoTo L66
                    Case 18
                        GoTo L67
                    Case 19
                        GoTo L68
                    Case 20
                        GoTo L69
                    Case 21
                        GoTo L70
                    Case 22
                        GoTo L71
                    Case 23
                        GoTo L72
                    Case 24
                        GoTo L73
                    Case 25
                        GoTo L74
                    Case 26
                        GoTo L75
                    Case 27
                        GoTo L76
                    Case 28
                        GoTo L77
                    Case 29
                        GoTo L78
                    Case 30
                        GoTo L79
                    Case 31
                        GoTo L80
                    Case 32
                        GoTo L81
                    Case 33
                        GoTo L82
                    Case 34
                        GoTo L83
                    Case 35
                        GoTo L84
                    Case 40
                        GoTo L85
                    Case 41
                        GoTo L86
                    Case 42
                        GoTo L87
                    Case 43
                        GoTo L88
                    Case 44
                        GoTo L89
                    Case 45
                        GoTo L90
                    Case 46
                        GoTo L91
                    Case 47
                        GoTo L92
                    Case 100
                        GoTo L93
                    Case 101
                        GoTo L94
                    Case 102
                        GoTo L95
                    Case 103
                        GoTo L96
                    Case 104
                        GoTo L97
                    Case 105
                        GoTo L98
                    Case 106
                        GoTo L99
                    Case 107
                        GoTo L100
                    Case 108
                        GoTo L101
                    Case 109
                        GoTo L102
                    Case 110
                        GoTo L103
                    Case 111
                        GoTo L104
                    Case 112
                        GoTo L105
                    Case 113
                        GoTo L106
                    Case 114
                        GoTo L107
                    Case 115
                        GoTo L108
                    Case 116
                        GoTo L109
                    Case 117
                        GoTo L110
                    Case 118
                        GoTo L111
                    Case 119
                        GoTo L112
                    Case 120
                        GoTo L113
                    Case 121
                        GoTo L114
                    Case 122
                        GoTo L115
                    Case 123
                        GoTo L116
                    Case 124
                        GoTo L117
                    Case 125
                        GoTo L118
                End Select
                ' This GoTo sends unhandled offsets to the exit. Without it, control would fall
                ' through into the L10 block and return that set for any unmatched key in this
                ' range.
                GoTo L119
        End Select
' Reached only when key equals ConstantHashValue(2), by way of L5.
L10:
        ' Sized from entry 3 with writes through entry 4, the same shape as offsets 0 and 1 of L6.
        ' Only the entry-0 slot holds a label.
        Dim labels14 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
        labels14(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2254529)
        labels14(ConstantTable2.ConstantHashValue(1)) = ""
        labels14(ConstantTable2.ConstantHashValue(2)) = ""
        labels14(ConstantTable2.ConstantHashValue(12)) = ""
        labels14(ConstantTable2.ConstantHashValue(7)) = ""
        labels14(ConstantTable2.ConstantHashValue(15)) = ""
        labels14(ConstantTable2.ConstantHashValue(8)) = ""
        labels14(ConstantTable2.ConstantHashValue(6)) = ""
        labels14(ConstantTable2.ConstantHashValue(24)) = ""
        labels14(ConstantTable2.ConstantHashValue(25)) = ""
        labels14(ConstantTable2.ConstantHashValue(4)) = ""
        result = labels14
        ' Without this jump, L10 would fall through into L11 and overwrite result with that set.
        ' Every block before L118 ends with the same jump for this reason.
        GoTo L119
' Reached for key = ConstantHashValue(136) + 0. Offsets 1 to 15 follow in label order up to L26.
L11:
        ' Three labels, length entry 3. The second and third ids appear again as the fourth and
        ' fifth labels of L15 and the third and fourth of L16.
        Dim labels15 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
        labels15(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2248289)
        labels15(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2246159)
        labels15(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2246148)
        labels15(ConstantTable2.ConstantHashValue(12)) = ""
        labels15(ConstantTable2.ConstantHashValue(7)) = ""
        labels15(ConstantTable2.ConstantHashValue(15)) = ""
        labels15(ConstantTable2.ConstantHashValue(8)) = ""
        labels15(ConstantTable2.ConstantHashValue(6)) = ""
        labels15(ConstantTable2.ConstantHashValue(24)) = ""
        labels15(ConstantTable2.ConstantHashValue(25)) = ""
        labels15(ConstantTable2.ConstantHashValue(4)) = ""
        result = labels15
        GoTo L119
' Offset 1 shares its first label with offset 0 but has a different second one. It is sized from
' entry 4, so it writes one slot further, through entry 25.
L12:
        Dim labels16 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels16(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2248289)
        labels16(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2246254)
        labels16(ConstantTable2.ConstantHashValue(2)) = ""
        labels16(ConstantTable2.ConstantHashValue(12)) = ""
        labels16(ConstantTable2.ConstantHashValue(7)) = ""
        labels16(ConstantTable2.ConstantHashValue(15)) = ""
        labels16(ConstantTable2.ConstantHashValue(8)) = ""
        labels16(ConstantTable2.ConstantHashValue(6)) = ""
        labels16(ConstantTable2.ConstantHashValue(24)) = ""
        labels16(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels16
        GoTo L119
' Offset 2: one label, length entry 4. The same id leads the L20 set, which adds a second label.
L13:
        Dim labels17 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels17(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2246221)
        labels17(ConstantTable2.ConstantHashValue(1)) = ""
        labels17(ConstantTable2.ConstantHashValue(2)) = ""
        labels17(ConstantTable2.ConstantHashValue(12)) = ""
        labels17(ConstantTable2.ConstantHashValue(7)) = ""
        labels17(ConstantTable2.ConstantHashValue(15)) = ""
        labels17(ConstantTable2.ConstantHashValue(8)) = ""
        labels17(ConstantTable2.ConstantHashValue(6)) = ""
        labels17(ConstantTable2.ConstantHashValue(24)) = ""
        labels17(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels17
        GoTo L119
' Offset 3. Offset 6 (L17) has the same first three labels without the fourth and is sized from
' entry 25 instead of 48.
L14:
        ' Four labels fill the entry-0, 1, 2 and 12 slots. The writes continue through entry 31 to
        ' match the entry-48 length.
        Dim labels18 As String() = New String(ConstantTable2.ConstantHashValue(48) - 1) {}
        labels18(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2246462)
        labels18(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2246552)
        labels18(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2244613)
        labels18(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2248103)
        labels18(ConstantTable2.ConstantHashValue(7)) = ""
        labels18(ConstantTable2.ConstantHashValue(15)) = ""
        labels18(ConstantTable2.ConstantHashValue(8)) = ""
        labels18(ConstantTable2.ConstantHashValue(6)) = ""
        labels18(ConstantTable2.ConstantHashValue(24)) = ""
        labels18(ConstantTable2.ConstantHashValue(25)) = ""
        labels18(ConstantTable2.ConstantHashValue(4)) = ""
        labels18(ConstantTable2.ConstantHashValue(3)) = ""
        labels18(ConstantTable2.ConstantHashValue(31)) = ""
        result = labels18
        GoTo L119
' Offset 4. Offset 5 (L16) has the same labels without the second one.
L15:
        ' Five labels, as many as L34, L35, L37 and L38 carry. The first id also leads L16, L19,
        ' L22 and L26.
        Dim labels19 As String() = New String(ConstantTable2.ConstantHashValue(48) - 1) {}
        labels19(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244722)
        labels19(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244714)
        labels19(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2244708)
        labels19(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2246159)
        labels19(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2246148)
        labels19(ConstantTable2.ConstantHashValue(15)) = ""
        labels19(ConstantTable2.ConstantHashValue(8)) = ""
        labels19(ConstantTable2.ConstantHashValue(6)) = ""
        labels19(ConstantTable2.ConstantHashValue(24)) = ""
        labels19(ConstantTable2.ConstantHashValue(25)) = ""
        labels19(ConstantTable2.ConstantHashValue(4)) = ""
        labels19(ConstantTable2.ConstantHashValue(3)) = ""
        labels19(ConstantTable2.ConstantHashValue(31)) = ""
        result = labels19
        GoTo L119
' Offset 5 is sized from entry 25 and writes through entry 24, four slots fewer than the L15 write
' range, which runs through entry 31.
L16:
        Dim labels20 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels20(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244722)
        labels20(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244708)
        labels20(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2246159)
        labels20(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2246148)
        labels20(ConstantTable2.ConstantHashValue(7)) = ""
        labels20(ConstantTable2.ConstantHashValue(15)) = ""
        labels20(ConstantTable2.ConstantHashValue(8)) = ""
        labels20(ConstantTable2.ConstantHashValue(6)) = ""
        labels20(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels20
        GoTo L119
' Offset 6: three labels in the first three slots, nine slots written, length entry 25.
L17:
        Dim labels21 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels21(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2246462)
        labels21(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2246552)
        labels21(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2244613)
        labels21(ConstantTable2.ConstantHashValue(12)) = ""
        labels21(ConstantTable2.ConstantHashValue(7)) = ""
        labels21(ConstantTable2.ConstantHashValue(15)) = ""
        labels21(ConstantTable2.ConstantHashValue(8)) = ""
        labels21(ConstantTable2.ConstantHashValue(6)) = ""
        labels21(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels21
        GoTo L119
' Offset 7. Offset 13 (L24) has the same first two labels, leaves the third blank, and has the
' same length.
L18:
        ' Three labels, length entry 3. Its third id appears third again in the L103 set.
        Dim labels22 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
        labels22(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244684)
        labels22(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244679)
        labels22(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2244790)
        labels22(ConstantTable2.ConstantHashValue(12)) = ""
        labels22(ConstantTable2.ConstantHashValue(7)) = ""
        labels22(ConstantTable2.ConstantHashValue(15)) = ""
        labels22(ConstantTable2.ConstantHashValue(8)) = ""
        labels22(ConstantTable2.ConstantHashValue(6)) = ""
        labels22(ConstantTable2.ConstantHashValue(24)) = ""
        labels22(ConstantTable2.ConstantHashValue(25)) = ""
        labels22(ConstantTable2.ConstantHashValue(4)) = ""
        result = labels22
        GoTo L119
' Offset 8: three labels, length entry 3. Its second id also fills the entry-1 slot of L20.
L19:
        Dim labels23 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
        labels23(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244722)
        labels23(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244773)
        labels23(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2245210)
        labels23(ConstantTable2.ConstantHashValue(12)) = ""
        labels23(ConstantTable2.ConstantHashValue(7)) = ""
        labels23(ConstantTable2.ConstantHashValue(15)) = ""
        labels23(ConstantTable2.ConstantHashValue(8)) = ""
        labels23(ConstantTable2.ConstantHashValue(6)) = ""
        labels23(ConstantTable2.ConstantHashValue(24)) = ""
        labels23(ConstantTable2.ConstantHashValue(25)) = ""
        labels23(ConstantTable2.ConstantHashValue(4)) = ""
        result = labels23
        GoTo L119
' Offset 9: two labels, length entry 4. The pair joins L13's first label with L19's second.
L20:
        Dim labels24 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels24(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2246221)
        labels24(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244773)
        labels24(ConstantTable2.ConstantHashValue(2)) = ""
        labels24(ConstantTable2.ConstantHashValue(12)) = ""
        labels24(ConstantTable2.ConstantHashValue(7)) = ""
        labels24(ConstantTable2.ConstantHashValue(15)) = ""
        labels24(ConstantTable2.ConstantHashValue(8)) = ""
        labels24(ConstantTable2.ConstantHashValue(6)) = ""
        labels24(ConstantTable2.ConstantHashValue(24)) = ""
        labels24(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels24
        GoTo L119
' Offset 10: a single label, length entry 4, with blank writes through entry 25.
L21:
        Dim labels25 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels25(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2245207)
        labels25(ConstantTable2.ConstantHashValue(1)) = ""
        labels25(ConstantTable2.ConstantHashValue(2)) = ""
        labels25(ConstantTable2.ConstantHashValue(12)) = ""
        labels25(ConstantTable2.ConstantHashValue(7)) = ""
        labels25(ConstantTable2.ConstantHashValue(15)) = ""
        labels25(ConstantTable2.ConstantHashValue(8)) = ""
        labels25(ConstantTable2.ConstantHashValue(6)) = ""
        labels25(ConstantTable2.ConstantHashValue(24)) = ""
        labels25(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels25
        GoTo L119
' Offset 11. Offset 15 (L26) builds identical labels with the same length.
L22:
        ' The second and third ids are used only here and at L26 in this function.
        Dim labels26 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels26(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244722)
        labels26(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2245314)
        labels26(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2245556)
        labels26(ConstantTable2.ConstantHashValue(12)) = ""
        labels26(ConstantTable2.ConstantHashValue(7)) = ""
        labels26(ConstantTable2.ConstantHashValue(15)) = ""
        labels26(ConstantTable2.ConstantHashValue(8)) = ""
        labels26(ConstantTable2.ConstantHashValue(6)) = ""
        labels26(ConstantTable2.ConstantHashValue(24)) = ""
        labels26(ConstantTable2.ConstantHashValue(25)) = ""
        labels26(ConstantTable2.ConstantHashValue(4)) = ""
        labels26(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels26
        GoTo L119
' Offset 12: three labels, length entry 31. None of its three ids is used by any other set in this
' function.
L23:
        Dim labels27 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels27(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2252025)
        labels27(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2252047)
        labels27(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2252158)
        labels27(ConstantTable2.ConstantHashValue(12)) = ""
        labels27(ConstantTable2.ConstantHashValue(7)) = ""
        labels27(ConstantTable2.ConstantHashValue(15)) = ""
        labels27(ConstantTable2.ConstantHashValue(8)) = ""
        labels27(ConstantTable2.ConstantHashValue(6)) = ""
        labels27(ConstantTable2.ConstantHashValue(24)) = ""
        labels27(ConstantTable2.ConstantHashValue(25)) = ""
        labels27(ConstantTable2.ConstantHashValue(4)) = ""
        labels27(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels27
        GoTo L119
' Offset 13: the first two slots hold labels and the remaining nine written slots are blank. The
' write range is the same as L18's, through entry 4.
L24:
        Dim labels28 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
        labels28(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244684)
        labels28(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2244679)
        labels28(ConstantTable2.ConstantHashValue(2)) = ""
        labels28(ConstantTable2.ConstantHashValue(12)) = ""
        labels28(ConstantTable2.ConstantHashValue(7)) = ""
        labels28(ConstantTable2.ConstantHashValue(15)) = ""
        labels28(ConstantTable2.ConstantHashValue(8)) = ""
        labels28(ConstantTable2.ConstantHashValue(6)) = ""
        labels28(ConstantTable2.ConstantHashValue(24)) = ""
        labels28(ConstantTable2.ConstantHashValue(25)) = ""
        labels28(ConstantTable2.ConstantHashValue(4)) = ""
        result = labels28
        GoTo L119
' Offset 14: three labels, length entry 25. Its first two ids lead L95 and L103 as well, in the
' same order.
L25:
        Dim labels29 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels29(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2250608)
        labels29(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250594)
        labels29(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2250680)
        labels29(ConstantTable2.ConstantHashValue(12)) = ""
        labels29(ConstantTable2.ConstantHashValue(7)) = ""
        labels29(ConstantTable2.ConstantHashValue(15)) = ""
        labels29(ConstantTable2.ConstantHashValue(8)) = ""
        labels29(ConstantTable2.ConstantHashValue(6)) = ""
        labels29(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels29
        GoTo L119
' Offset 15 is the last case of the ConstantHashValue(136) table. Key = base + 16 falls through to
' the ConstantHashValue(735) table.
L26:
        Dim labels30 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels30(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2244722)
        labels30(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2245314)
        labels30(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2245556)
        labels30(ConstantTable2.ConstantHashValue(12)) = ""
        labels30(ConstantTable2.ConstantHashValue(7)) = ""
        labels30(ConstantTable2.ConstantHashValue(15)) = ""
        labels30(ConstantTable2.ConstantHashValue(8)) = ""
        labels30(ConstantTable2.ConstantHashValue(6)) = ""
        labels30(ConstantTable2.ConstantHashValue(24)) = ""
        labels30(ConstantTable2.ConstantHashValue(25)) = ""
        labels30(ConstantTable2.ConstantHashValue(4)) = ""
        labels30(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels30
        GoTo L119
' Reached for key = ConstantHashValue(735) + 0. Offsets 0 to 12 map to L27 to L39 in order, 15 to
' 17 to L40 to L42, 19 to 22 to L43 to L46, and 24 to 26 to L47 to L49.
L27:
        ' Two labels, length entry 31. The first id also leads L28, and the second fills the
        ' entry-2 slot of L30 and L39.
        Dim labels31 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels31(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2250648)
        labels31(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250652)
        labels31(ConstantTable2.ConstantHashValue(2)) = ""
        labels31(ConstantTable2.ConstantHashValue(12)) = ""
        labels31(ConstantTable2.ConstantHashValue(7)) = ""
        labels31(ConstantTable2.ConstantHashValue(15)) = ""
        labels31(ConstantTable2.ConstantHashValue(8)) = ""
        labels31(ConstantTable2.ConstantHashValue(6)) = ""
        labels31(ConstantTable2.ConstantHashValue(24)) = ""
        labels31(ConstantTable2.ConstantHashValue(25)) = ""
        labels31(ConstantTable2.ConstantHashValue(4)) = ""
        labels31(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels31
        GoTo L119
' Offset 1: three labels and the short entry-6 length, so the writes stop at entry 8, seven slots
' in all.
L28:
        Dim labels32 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels32(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2250648)
        labels32(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250632)
        labels32(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2250625)
        labels32(ConstantTable2.ConstantHashValue(12)) = ""
        labels32(ConstantTable2.ConstantHashValue(7)) = ""
        labels32(ConstantTable2.ConstantHashValue(15)) = ""
        labels32(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels32
        GoTo L119
' Offset 2. ConstantHashValue(63) offsets 22 (L71) and 25 (L74) show the same labels but are sized
' from entry 25 instead of 31.
L29:
        ' Two labels, length entry 31. L30 repeats both and adds a third.
        Dim labels33 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels33(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272794)
        labels33(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272784)
        labels33(ConstantTable2.ConstantHashValue(2)) = ""
        labels33(ConstantTable2.ConstantHashValue(12)) = ""
        labels33(ConstantTable2.ConstantHashValue(7)) = ""
        labels33(ConstantTable2.ConstantHashValue(15)) = ""
        labels33(ConstantTable2.ConstantHashValue(8)) = ""
        labels33(ConstantTable2.ConstantHashValue(6)) = ""
        labels33(ConstantTable2.ConstantHashValue(24)) = ""
        labels33(ConstantTable2.ConstantHashValue(25)) = ""
        labels33(ConstantTable2.ConstantHashValue(4)) = ""
        labels33(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels33
        GoTo L119
' Offset 3: the two L29 labels plus, in the entry-2 slot, the second label of L27. The length is
' still entry 31.
L30:
        Dim labels34 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels34(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272794)
        labels34(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272784)
        labels34(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2250652)
        labels34(ConstantTable2.ConstantHashValue(12)) = ""
        labels34(ConstantTable2.ConstantHashValue(7)) = ""
        labels34(ConstantTable2.ConstantHashValue(15)) = ""
        labels34(ConstantTable2.ConstantHashValue(8)) = ""
        labels34(ConstantTable2.ConstantHashValue(6)) = ""
        labels34(ConstantTable2.ConstantHashValue(24)) = ""
        labels34(ConstantTable2.ConstantHashValue(25)) = ""
        labels34(ConstantTable2.ConstantHashValue(4)) = ""
        labels34(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels34
        GoTo L119
' Offset 4: four labels, length entry 4. Its entry-1 and entry-2 slots hold the same two ids as
' those slots of L47 and L82.
L31:
        Dim labels35 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels35(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272769)
        labels35(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels35(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2272925)
        labels35(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2272897)
        labels35(ConstantTable2.ConstantHashValue(7)) = ""
        labels35(ConstantTable2.ConstantHashValue(15)) = ""
        labels35(ConstantTable2.ConstantHashValue(8)) = ""
        labels35(ConstantTable2.ConstantHashValue(6)) = ""
        labels35(ConstantTable2.ConstantHashValue(24)) = ""
        labels35(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels35
        GoTo L119
' Offset 5: two labels, length entry 4. Its second id, 2272966, is the last label of many later
' sets, such as L35, L38 and L43.
L32:
        Dim labels36 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels36(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272963)
        labels36(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels36(ConstantTable2.ConstantHashValue(2)) = ""
        labels36(ConstantTable2.ConstantHashValue(12)) = ""
        labels36(ConstantTable2.ConstantHashValue(7)) = ""
        labels36(ConstantTable2.ConstantHashValue(15)) = ""
        labels36(ConstantTable2.ConstantHashValue(8)) = ""
        labels36(ConstantTable2.ConstantHashValue(6)) = ""
        labels36(ConstantTable2.ConstantHashValue(24)) = ""
        labels36(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels36
        GoTo L119
' Offset 6: two labels, length entry 4, with 2248206 in the entry-1 slot.
L33:
        Dim labels37 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels37(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2273065)
        labels37(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels37(ConstantTable2.ConstantHashValue(2)) = ""
        labels37(ConstantTable2.ConstantHashValue(12)) = ""
        labels37(ConstantTable2.ConstantHashValue(7)) = ""
        labels37(ConstantTable2.ConstantHashValue(15)) = ""
        labels37(ConstantTable2.ConstantHashValue(8)) = ""
        labels37(ConstantTable2.ConstantHashValue(6)) = ""
        labels37(ConstantTable2.ConstantHashValue(24)) = ""
        labels37(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels37
        GoTo L119
' Offset 7: five labels with length entry 6, so the writes stop at entry 8 with five of seven
' slots filled. L35, L37 and L38 share its entry-1, 2 and 12 ids; among those four sets only the
' entry-0 and entry-7 slots differ.
L34:
        Dim labels38 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels38(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2273149)
        labels38(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273131)
        labels38(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273196)
        labels38(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2273155)
        labels38(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2272873)
        labels38(ConstantTable2.ConstantHashValue(15)) = ""
        labels38(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels38
        GoTo L119
' Offset 8: the L34 pattern with a different first label and with 2272966 in place of 2272873 in
' the entry-7 slot.
L35:
        Dim labels39 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels39(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2273272)
        labels39(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273131)
        labels39(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273196)
        labels39(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2273155)
        labels39(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2272966)
        labels39(ConstantTable2.ConstantHashValue(15)) = ""
        labels39(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels39
        GoTo L119
' Offset 9. Offset 17 (L42) shows the same labels but is sized from entry 25 instead of 6.
L36:
        ' Three labels, length entry 6. Its second id also fills the entry-1 slot of L53.
        Dim labels40 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels40(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2271248)
        labels40(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2271318)
        labels40(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2276234)
        labels40(ConstantTable2.ConstantHashValue(12)) = ""
        labels40(ConstantTable2.ConstantHashValue(7)) = ""
        labels40(ConstantTable2.ConstantHashValue(15)) = ""
        labels40(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels40
        GoTo L119
' Offset 10: the same as L34 except for the first label.
L37:
        Dim labels41 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels41(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274748)
        labels41(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273131)
        labels41(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273196)
        labels41(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2273155)
        labels41(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2272873)
        labels41(ConstantTable2.ConstantHashValue(15)) = ""
        labels41(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels41
        GoTo L119
' Offset 11: the same as L35 except for the first label. That first id also leads L43, L48 and
' L60.
L38:
        Dim labels42 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels42(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274992)
        labels42(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273131)
        labels42(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273196)
        labels42(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2273155)
        labels42(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2272966)
        labels42(ConstantTable2.ConstantHashValue(15)) = ""
        labels42(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels42
        GoTo L119
' Three labels, length entry 31. Its first two ids appear again as the pair in L67 and L85, and
' its first id also leads L46 and L49.
L39:
        Dim labels43 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels43(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2263109)
        labels43(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266619)
        labels43(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2250652)
        labels43(ConstantTable2.ConstantHashValue(12)) = ""
        labels43(ConstantTable2.ConstantHashValue(7)) = ""
        labels43(ConstantTable2.ConstantHashValue(15)) = ""
        labels43(ConstantTable2.ConstantHashValue(8)) = ""
        labels43(ConstantTable2.ConstantHashValue(6)) = ""
        labels43(ConstantTable2.ConstantHashValue(24)) = ""
        labels43(ConstantTable2.ConstantHashValue(25)) = ""
        labels43(ConstantTable2.ConstantHashValue(4)) = ""
        labels43(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels43
        GoTo L119
' Offset 15: four labels, length entry 31. Its entry-1, 2 and 12 slots hold the same three ids as
' in L59, L76 and L86.
L40:
        Dim labels44 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels44(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2266592)
        labels44(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels44(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2266581)
        labels44(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2266714)
        labels44(ConstantTable2.ConstantHashValue(7)) = ""
        labels44(ConstantTable2.ConstantHashValue(15)) = ""
        labels44(ConstantTable2.ConstantHashValue(8)) = ""
        labels44(ConstantTable2.ConstantHashValue(6)) = ""
        labels44(ConstantTable2.ConstantHashValue(24)) = ""
        labels44(ConstantTable2.ConstantHashValue(25)) = ""
        labels44(ConstantTable2.ConstantHashValue(4)) = ""
        labels44(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels44
        GoTo L119
' Offset 16: two labels, length entry 31, ending with 2272966.
L41:
        Dim labels45 As String() = New String(ConstantTable2.ConstantHashValue(31) - 1) {}
        labels45(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2266866)
        labels45(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels45(ConstantTable2.ConstantHashValue(2)) = ""
        labels45(ConstantTable2.ConstantHashValue(12)) = ""
        labels45(ConstantTable2.ConstantHashValue(7)) = ""
        labels45(ConstantTable2.ConstantHashValue(15)) = ""
        labels45(ConstantTable2.ConstantHashValue(8)) = ""
        labels45(ConstantTable2.ConstantHashValue(6)) = ""
        labels45(ConstantTable2.ConstantHashValue(24)) = ""
        labels45(ConstantTable2.ConstantHashValue(25)) = ""
        labels45(ConstantTable2.ConstantHashValue(4)) = ""
        labels45(ConstantTable2.ConstantHashValue(3)) = ""
        result = labels45
        GoTo L119
' Offset 17: three labels, with the entry-25 length and writes through entry 24.
L42:
        Dim labels46 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels46(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2271248)
        labels46(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2271318)
        labels46(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2276234)
        labels46(ConstantTable2.ConstantHashValue(12)) = ""
        labels46(ConstantTable2.ConstantHashValue(7)) = ""
        labels46(ConstantTable2.ConstantHashValue(15)) = ""
        labels46(ConstantTable2.ConstantHashValue(8)) = ""
        labels46(ConstantTable2.ConstantHashValue(6)) = ""
        labels46(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels46
        GoTo L119
' Offset 19: four labels, length entry 6. Where L38 has the 2273196 and 2273155 pair across two
' slots, this set has the single id 2276234, so its last label moves up one slot.
L43:
        Dim labels47 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels47(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274992)
        labels47(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273131)
        labels47(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2276234)
        labels47(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2272966)
        labels47(ConstantTable2.ConstantHashValue(7)) = ""
        labels47(ConstantTable2.ConstantHashValue(15)) = ""
        labels47(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels47
        GoTo L119
' Offset 20: the same change applied to L37. 2276234 replaces the 2273196 and 2273155 pair, and
' 2272873 moves up to the entry-12 slot.
L44:
        Dim labels48 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels48(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274748)
        labels48(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273131)
        labels48(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2276234)
        labels48(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2272873)
        labels48(ConstantTable2.ConstantHashValue(7)) = ""
        labels48(ConstantTable2.ConstantHashValue(15)) = ""
        labels48(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels48
        GoTo L119
' Offset 21: three labels, length entry 6. Its first id also leads L62, L63, L68 and L78.
L45:
        Dim labels49 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels49(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2265234)
        labels49(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2265365)
        labels49(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2265881)
        labels49(ConstantTable2.ConstantHashValue(12)) = ""
        labels49(ConstantTable2.ConstantHashValue(7)) = ""
        labels49(ConstantTable2.ConstantHashValue(15)) = ""
        labels49(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels49
        GoTo L119
' Offset 22: two labels, length entry 25, writes through entry 24.
L46:
        Dim labels50 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels50(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2263109)
        labels50(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266044)
        labels50(ConstantTable2.ConstantHashValue(2)) = ""
        labels50(ConstantTable2.ConstantHashValue(12)) = ""
        labels50(ConstantTable2.ConstantHashValue(7)) = ""
        labels50(ConstantTable2.ConstantHashValue(15)) = ""
        labels50(ConstantTable2.ConstantHashValue(8)) = ""
        labels50(ConstantTable2.ConstantHashValue(6)) = ""
        labels50(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels50
        GoTo L119
' Offset 24: four labels, length entry 4, writes through entry 25.
L47:
        Dim labels51 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels51(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274748)
        labels51(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels51(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2272925)
        labels51(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2266077)
        labels51(ConstantTable2.ConstantHashValue(7)) = ""
        labels51(ConstantTable2.ConstantHashValue(15)) = ""
        labels51(ConstantTable2.ConstantHashValue(8)) = ""
        labels51(ConstantTable2.ConstantHashValue(6)) = ""
        labels51(ConstantTable2.ConstantHashValue(24)) = ""
        labels51(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels51
        GoTo L119
' Offset 25. ConstantHashValue(63) offset 11 (L60) shows the same labels but is sized from entry
' 24.
L48:
        Dim labels52 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels52(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274992)
        labels52(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels52(ConstantTable2.ConstantHashValue(2)) = ""
        labels52(ConstantTable2.ConstantHashValue(12)) = ""
        labels52(ConstantTable2.ConstantHashValue(7)) = ""
        labels52(ConstantTable2.ConstantHashValue(15)) = ""
        labels52(ConstantTable2.ConstantHashValue(8)) = ""
        labels52(ConstantTable2.ConstantHashValue(6)) = ""
        labels52(ConstantTable2.ConstantHashValue(24)) = ""
        labels52(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels52
        GoTo L119
' Offset 26. ConstantHashValue(63) offset 12 (L61) builds identical labels with the same length.
L49:
        Dim labels53 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels53(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2263109)
        labels53(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels53(ConstantTable2.ConstantHashValue(2)) = ""
        labels53(ConstantTable2.ConstantHashValue(12)) = ""
        labels53(ConstantTable2.ConstantHashValue(7)) = ""
        labels53(ConstantTable2.ConstantHashValue(15)) = ""
        labels53(ConstantTable2.ConstantHashValue(8)) = ""
        labels53(ConstantTable2.ConstantHashValue(6)) = ""
        labels53(ConstantTable2.ConstantHashValue(24)) = ""
        labels53(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels53
        GoTo L119
' Reached for key = ConstantHashValue(63) + 0. Offsets 0 to 8 map to L50 to L58, 10 to L59, 11 to
' 35 to L60 to L84, 40 to 47 to L85 to L92, and 100 to 125 to L93 to L118.
L50:
        ' Two labels. No other set in this function is sized from entry 8, and its writes stop at
        ' entry 15, six slots in all.
        Dim labels54 As String() = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
        labels54(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289585)
        labels54(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2289571)
        labels54(ConstantTable2.ConstantHashValue(2)) = ""
        labels54(ConstantTable2.ConstantHashValue(12)) = ""
        labels54(ConstantTable2.ConstantHashValue(7)) = ""
        labels54(ConstantTable2.ConstantHashValue(15)) = ""
        result = labels54
        GoTo L119
' Offset 1: two labels, length entry 24, writes through entry 6.
L51:
        Dim labels55 As String() = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
        labels55(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289554)
        labels55(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2289548)
        labels55(ConstantTable2.ConstantHashValue(2)) = ""
        labels55(ConstantTable2.ConstantHashValue(12)) = ""
        labels55(ConstantTable2.ConstantHashValue(7)) = ""
        labels55(ConstantTable2.ConstantHashValue(15)) = ""
        labels55(ConstantTable2.ConstantHashValue(8)) = ""
        labels55(ConstantTable2.ConstantHashValue(6)) = ""
        result = labels55
        GoTo L119
' Offset 2. Offset 4 (L54) builds identical labels with the same length.
L52:
        ' Its three ids are not used outside L52 and L54.
        Dim labels56 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels56(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2287669)
        labels56(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2287663)
        labels56(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2280795)
        labels56(ConstantTable2.ConstantHashValue(12)) = ""
        labels56(ConstantTable2.ConstantHashValue(7)) = ""
        labels56(ConstantTable2.ConstantHashValue(15)) = ""
        labels56(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels56
        GoTo L119
' Offset 3: four labels, length entry 6, with the 2273196 and 2273155 pair in the entry-2 and
' entry-12 slots.
L53:
        Dim labels57 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels57(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2280782)
        labels57(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2271318)
        labels57(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273196)
        labels57(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2273155)
        labels57(ConstantTable2.ConstantHashValue(7)) = ""
        labels57(ConstantTable2.ConstantHashValue(15)) = ""
        labels57(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels57
        GoTo L119
L54:
        Dim labels58 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels58(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2287669)
        labels58(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2287663)
        labels58(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2280795)
        labels58(ConstantTable2.ConstantHashValue(12)) = ""
        labels58(ConstantTable2.ConstantHashValue(7)) = ""
        labels58(ConstantTable2.ConstantHashValue(15)) = ""
        labels58(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels58
        GoTo L119
' Offset 5. Offset 44 (L89) shows the same labels but is sized from entry 24 instead of 6.
L55:
        ' In L57 the 2273196 and 2273155 pair here gives way to the single id 2276234, and 2279024
        ' moves up one slot.
        Dim labels59 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels59(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2280929)
        labels59(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels59(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels59(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2279024)
        labels59(ConstantTable2.ConstantHashValue(7)) = ""
        labels59(ConstantTable2.ConstantHashValue(15)) = ""
        labels59(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels59
        GoTo L119
' Offset 6. Offset 45 (L90) shows the same labels but is sized from entry 24 instead of 6.
L56:
        ' Two labels, length entry 6. The first id also leads L50, L58 and L90.
        Dim labels60 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels60(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289585)
        labels60(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels60(ConstantTable2.ConstantHashValue(2)) = ""
        labels60(ConstantTable2.ConstantHashValue(12)) = ""
        labels60(ConstantTable2.ConstantHashValue(7)) = ""
        labels60(ConstantTable2.ConstantHashValue(15)) = ""
        labels60(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels60
        GoTo L119
' Offset 7. Offset 46 (L91) shows the same labels but is sized from entry 24 instead of 6.
L57:
        Dim labels61 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels61(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2280929)
        labels61(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels61(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2279024)
        labels61(ConstantTable2.ConstantHashValue(12)) = ""
        labels61(ConstantTable2.ConstantHashValue(7)) = ""
        labels61(ConstantTable2.ConstantHashValue(15)) = ""
        labels61(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels61
        GoTo L119
' Offset 8: three labels, length entry 6. Its second id also fills the entry-2 slot of L94 and
' L113.
L58:
        Dim labels62 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels62(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289585)
        labels62(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2283671)
        labels62(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2305909)
        labels62(ConstantTable2.ConstantHashValue(12)) = ""
        labels62(ConstantTable2.ConstantHashValue(7)) = ""
        labels62(ConstantTable2.ConstantHashValue(15)) = ""
        labels62(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels62
        GoTo L119
' Offset 10: four labels, length entry 24, writes through entry 6.
L59:
        Dim labels63 As String() = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
        labels63(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274748)
        labels63(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels63(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2266581)
        labels63(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2266714)
        labels63(ConstantTable2.ConstantHashValue(7)) = ""
        labels63(ConstantTable2.ConstantHashValue(15)) = ""
        labels63(ConstantTable2.ConstantHashValue(8)) = ""
        labels63(ConstantTable2.ConstantHashValue(6)) = ""
        result = labels63
        GoTo L119
' Offset 11: two labels, length entry 24, writes through entry 6.
L60:
        Dim labels64 As String() = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
        labels64(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2274992)
        labels64(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels64(ConstantTable2.ConstantHashValue(2)) = ""
        labels64(ConstantTable2.ConstantHashValue(12)) = ""
        labels64(ConstantTable2.ConstantHashValue(7)) = ""
        labels64(ConstantTable2.ConstantHashValue(15)) = ""
        labels64(ConstantTable2.ConstantHashValue(8)) = ""
        labels64(ConstantTable2.ConstantHashValue(6)) = ""
        result = labels64
        GoTo L119
' Offset 12: two labels, length entry 4, writes through entry 25.
L61:
        Dim labels65 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels65(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2263109)
        labels65(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels65(ConstantTable2.ConstantHashValue(2)) = ""
        labels65(ConstantTable2.ConstantHashValue(12)) = ""
        labels65(ConstantTable2.ConstantHashValue(7)) = ""
        labels65(ConstantTable2.ConstantHashValue(15)) = ""
        labels65(ConstantTable2.ConstantHashValue(8)) = ""
        labels65(ConstantTable2.ConstantHashValue(6)) = ""
        labels65(ConstantTable2.ConstantHashValue(24)) = ""
        labels65(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels65
        GoTo L119
' Offset 13. Offset 19 (L68) builds identical labels with the same length.
L62:
        Dim labels66 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels66(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2265234)
        labels66(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels66(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304076)
        labels66(ConstantTable2.ConstantHashValue(12)) = ""
        labels66(ConstantTable2.ConstantHashValue(7)) = ""
        labels66(ConstantTable2.ConstantHashValue(15)) = ""
        labels66(ConstantTable2.ConstantHashValue(8)) = ""
        labels66(ConstantTable2.ConstantHashValue(6)) = ""
        labels66(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels66
        GoTo L119
' Offset 14. Offset 29 (L78) builds identical labels with the same length.
L63:
        ' Four labels. Where L62 has the single id 2276234, this set has the 2273196 and 2273155
        ' pair, so 2304076 sits one slot later.
        Dim labels67 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels67(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2265234)
        labels67(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels67(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels67(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2304076)
        labels67(ConstantTable2.ConstantHashValue(7)) = ""
        labels67(ConstantTable2.ConstantHashValue(15)) = ""
        labels67(ConstantTable2.ConstantHashValue(8)) = ""
        labels67(ConstantTable2.ConstantHashValue(6)) = ""
        labels67(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels67
        GoTo L119
' Offset 15. Offsets 43 (L88) and 116 (L109) build identical labels with the same length.
L64:
        ' Four labels. L66 holds 2276234 where this set has the 2273196 and 2273155 pair.
        Dim labels68 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels68(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304234)
        labels68(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels68(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels68(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2304302)
        labels68(ConstantTable2.ConstantHashValue(7)) = ""
        labels68(ConstantTable2.ConstantHashValue(15)) = ""
        labels68(ConstantTable2.ConstantHashValue(8)) = ""
        labels68(ConstantTable2.ConstantHashValue(6)) = ""
        labels68(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels68
        GoTo L119
' Offset 16. Offset 117 (L110) builds identical labels with the same length.
L65:
        ' Two labels, length entry 4. The first id appears only here and at L110.
        Dim labels69 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels69(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304370)
        labels69(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels69(ConstantTable2.ConstantHashValue(2)) = ""
        labels69(ConstantTable2.ConstantHashValue(12)) = ""
        labels69(ConstantTable2.ConstantHashValue(7)) = ""
        labels69(ConstantTable2.ConstantHashValue(15)) = ""
        labels69(ConstantTable2.ConstantHashValue(8)) = ""
        labels69(ConstantTable2.ConstantHashValue(6)) = ""
        labels69(ConstantTable2.ConstantHashValue(24)) = ""
        labels69(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels69
        GoTo L119
' Offset 17. Offsets 47 (L92) and 118 (L111) build identical labels with the same length.
L66:
        Dim labels70 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels70(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304234)
        labels70(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels70(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304302)
        labels70(ConstantTable2.ConstantHashValue(12)) = ""
        labels70(ConstantTable2.ConstantHashValue(7)) = ""
        labels70(ConstantTable2.ConstantHashValue(15)) = ""
        labels70(ConstantTable2.ConstantHashValue(8)) = ""
        labels70(ConstantTable2.ConstantHashValue(6)) = ""
        labels70(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels70
        GoTo L119
' Offset 18. Offset 40 (L85) shows the same labels but is sized from entry 25 instead of 4.
L67:
        ' Two labels, length entry 4, with blank writes through entry 25.
        Dim labels71 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels71(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2263109)
        labels71(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266619)
        labels71(ConstantTable2.ConstantHashValue(2)) = ""
        labels71(ConstantTable2.ConstantHashValue(12)) = ""
        labels71(ConstantTable2.ConstantHashValue(7)) = ""
        labels71(ConstantTable2.ConstantHashValue(15)) = ""
        labels71(ConstantTable2.ConstantHashValue(8)) = ""
        labels71(ConstantTable2.ConstantHashValue(6)) = ""
        labels71(ConstantTable2.ConstantHashValue(24)) = ""
        labels71(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels71
        GoTo L119
L68:
        Dim labels72 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels72(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2265234)
        labels72(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels72(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304076)
        labels72(ConstantTable2.ConstantHashValue(12)) = ""
        labels72(ConstantTable2.ConstantHashValue(7)) = ""
        labels72(ConstantTable2.ConstantHashValue(15)) = ""
        labels72(ConstantTable2.ConstantHashValue(8)) = ""
        labels72(ConstantTable2.ConstantHashValue(6)) = ""
        labels72(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels72
        GoTo L119
' Offset 20: two labels, length entry 4. Its first id also leads L29, L30, L71, L73 and L74.
L69:
        Dim labels73 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels73(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272794)
        labels73(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels73(ConstantTable2.ConstantHashValue(2)) = ""
        labels73(ConstantTable2.ConstantHashValue(12)) = ""
        labels73(ConstantTable2.ConstantHashValue(7)) = ""
        labels73(ConstantTable2.ConstantHashValue(15)) = ""
        labels73(ConstantTable2.ConstantHashValue(8)) = ""
        labels73(ConstantTable2.ConstantHashValue(6)) = ""
        labels73(ConstantTable2.ConstantHashValue(24)) = ""
        labels73(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels73
        GoTo L119
' Offset 21. Offset 26 (L75) builds identical labels with the same length.
L70:
        ' Three labels, length entry 25. L72 is its variant with 2273196 and 2273155 in place of
        ' 2276234.
        Dim labels74 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels74(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304479)
        labels74(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels74(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304602)
        labels74(ConstantTable2.ConstantHashValue(12)) = ""
        labels74(ConstantTable2.ConstantHashValue(7)) = ""
        labels74(ConstantTable2.ConstantHashValue(15)) = ""
        labels74(ConstantTable2.ConstantHashValue(8)) = ""
        labels74(ConstantTable2.ConstantHashValue(6)) = ""
        labels74(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels74
        GoTo L119
' Offset 22. Offset 25 (L74) builds identical labels with the same length.
L71:
        Dim labels75 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels75(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272794)
        labels75(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272784)
        labels75(ConstantTable2.ConstantHashValue(2)) = ""
        labels75(ConstantTable2.ConstantHashValue(12)) = ""
        labels75(ConstantTable2.ConstantHashValue(7)) = ""
        labels75(ConstantTable2.ConstantHashValue(15)) = ""
        labels75(ConstantTable2.ConstantHashValue(8)) = ""
        labels75(ConstantTable2.ConstantHashValue(6)) = ""
        labels75(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels75
        GoTo L119
' Offset 23: four labels, length entry 25, writes through entry 24.
L72:
        Dim labels76 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels76(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304479)
        labels76(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels76(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels76(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2304602)
        labels76(ConstantTable2.ConstantHashValue(7)) = ""
        labels76(ConstantTable2.ConstantHashValue(15)) = ""
        labels76(ConstantTable2.ConstantHashValue(8)) = ""
        labels76(ConstantTable2.ConstantHashValue(6)) = ""
        labels76(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels76
        GoTo L119
' Offset 24: the L71 pair plus a third label, 2304868, which no other set uses.
L73:
        Dim labels77 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels77(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272794)
        labels77(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272784)
        labels77(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304868)
        labels77(ConstantTable2.ConstantHashValue(12)) = ""
        labels77(ConstantTable2.ConstantHashValue(7)) = ""
        labels77(ConstantTable2.ConstantHashValue(15)) = ""
        labels77(ConstantTable2.ConstantHashValue(8)) = ""
        labels77(ConstantTable2.ConstantHashValue(6)) = ""
        labels77(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels77
        GoTo L119
L74:
        Dim labels78 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels78(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2272794)
        labels78(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272784)
        labels78(ConstantTable2.ConstantHashValue(2)) = ""
        labels78(ConstantTable2.ConstantHashValue(12)) = ""
        labels78(ConstantTable2.ConstantHashValue(7)) = ""
        labels78(ConstantTable2.ConstantHashValue(15)) = ""
        labels78(ConstantTable2.ConstantHashValue(8)) = ""
        labels78(ConstantTable2.ConstantHashValue(6)) = ""
        labels78(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels78
        GoTo L119
L75:
        Dim labels79 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels79(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304479)
        labels79(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels79(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304602)
        labels79(ConstantTable2.ConstantHashValue(12)) = ""
        labels79(ConstantTable2.ConstantHashValue(7)) = ""
        labels79(ConstantTable2.ConstantHashValue(15)) = ""
        labels79(ConstantTable2.ConstantHashValue(8)) = ""
        labels79(ConstantTable2.ConstantHashValue(6)) = ""
        labels79(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels79
        GoTo L119
' Offset 27: four labels, length entry 25. Its entry-1, 2 and 12 slots match those of L40.
L76:
        Dim labels80 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels80(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2303003)
        labels80(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels80(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2266581)
        labels80(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2266714)
        labels80(ConstantTable2.ConstantHashValue(7)) = ""
        labels80(ConstantTable2.ConstantHashValue(15)) = ""
        labels80(ConstantTable2.ConstantHashValue(8)) = ""
        labels80(ConstantTable2.ConstantHashValue(6)) = ""
        labels80(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels80
        GoTo L119
' Offset 28: two labels, length entry 4, with blank writes through entry 25.
L77:
        Dim labels81 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels81(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2303149)
        labels81(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels81(ConstantTable2.ConstantHashValue(2)) = ""
        labels81(ConstantTable2.ConstantHashValue(12)) = ""
        labels81(ConstantTable2.ConstantHashValue(7)) = ""
        labels81(ConstantTable2.ConstantHashValue(15)) = ""
        labels81(ConstantTable2.ConstantHashValue(8)) = ""
        labels81(ConstantTable2.ConstantHashValue(6)) = ""
        labels81(ConstantTable2.ConstantHashValue(24)) = ""
        labels81(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels81
        GoTo L119
L78:
        Dim labels82 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels82(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2265234)
        labels82(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels82(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels82(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2304076)
        labels82(ConstantTable2.ConstantHashValue(7)) = ""
        labels82(ConstantTable2.ConstantHashValue(15)) = ""
        labels82(ConstantTable2.ConstantHashValue(8)) = ""
        labels82(ConstantTable2.ConstantHashValue(6)) = ""
        labels82(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels82
        GoTo L119
' Offset 30: two labels, length entry 4. L84 keeps its first id and changes the second.
L79:
        Dim labels83 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels83(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2303522)
        labels83(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels83(ConstantTable2.ConstantHashValue(2)) = ""
        labels83(ConstantTable2.ConstantHashValue(12)) = ""
        labels83(ConstantTable2.ConstantHashValue(7)) = ""
        labels83(ConstantTable2.ConstantHashValue(15)) = ""
        labels83(ConstantTable2.ConstantHashValue(8)) = ""
        labels83(ConstantTable2.ConstantHashValue(6)) = ""
        labels83(ConstantTable2.ConstantHashValue(24)) = ""
        labels83(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels83
        GoTo L119
' Offset 31: three labels, length entry 25. L81 holds the 2273196 and 2273155 pair where this set
' has 2276234.
L80:
        Dim labels84 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels84(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2302065)
        labels84(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels84(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2302018)
        labels84(ConstantTable2.ConstantHashValue(12)) = ""
        labels84(ConstantTable2.ConstantHashValue(7)) = ""
        labels84(ConstantTable2.ConstantHashValue(15)) = ""
        labels84(ConstantTable2.ConstantHashValue(8)) = ""
        labels84(ConstantTable2.ConstantHashValue(6)) = ""
        labels84(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels84
        GoTo L119
' Offset 32: four labels, length entry 25, writes through entry 24.
L81:
        Dim labels85 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels85(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2302065)
        labels85(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels85(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels85(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2302018)
        labels85(ConstantTable2.ConstantHashValue(7)) = ""
        labels85(ConstantTable2.ConstantHashValue(15)) = ""
        labels85(ConstantTable2.ConstantHashValue(8)) = ""
        labels85(ConstantTable2.ConstantHashValue(6)) = ""
        labels85(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels85
        GoTo L119
' Offset 33: four labels, length entry 4. Its last id is used nowhere else.
L82:
        Dim labels86 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels86(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2302370)
        labels86(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels86(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2272925)
        labels86(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2306247)
        labels86(ConstantTable2.ConstantHashValue(7)) = ""
        labels86(ConstantTable2.ConstantHashValue(15)) = ""
        labels86(ConstantTable2.ConstantHashValue(8)) = ""
        labels86(ConstantTable2.ConstantHashValue(6)) = ""
        labels86(ConstantTable2.ConstantHashValue(24)) = ""
        labels86(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels86
        GoTo L119
' Offset 34: two labels, length entry 4, ending with 2272966.
L83:
        Dim labels87 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels87(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2306324)
        labels87(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels87(ConstantTable2.ConstantHashValue(2)) = ""
        labels87(ConstantTable2.ConstantHashValue(12)) = ""
        labels87(ConstantTable2.ConstantHashValue(7)) = ""
        labels87(ConstantTable2.ConstantHashValue(15)) = ""
        labels87(ConstantTable2.ConstantHashValue(8)) = ""
        labels87(ConstantTable2.ConstantHashValue(6)) = ""
        labels87(ConstantTable2.ConstantHashValue(24)) = ""
        labels87(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels87
        GoTo L119
' Offset 35: two labels, length entry 4. Key = ConstantHashValue(63) + 36 gets Nothing.
L84:
        Dim labels88 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels88(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2303522)
        labels88(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2306425)
        labels88(ConstantTable2.ConstantHashValue(2)) = ""
        labels88(ConstantTable2.ConstantHashValue(12)) = ""
        labels88(ConstantTable2.ConstantHashValue(7)) = ""
        labels88(ConstantTable2.ConstantHashValue(15)) = ""
        labels88(ConstantTable2.ConstantHashValue(8)) = ""
        labels88(ConstantTable2.ConstantHashValue(6)) = ""
        labels88(ConstantTable2.ConstantHashValue(24)) = ""
        labels88(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels88
        GoTo L119
' Offset 40: two labels, length entry 25, writes through entry 24.
L85:
        Dim labels89 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels89(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2263109)
        labels89(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266619)
        labels89(ConstantTable2.ConstantHashValue(2)) = ""
        labels89(ConstantTable2.ConstantHashValue(12)) = ""
        labels89(ConstantTable2.ConstantHashValue(7)) = ""
        labels89(ConstantTable2.ConstantHashValue(15)) = ""
        labels89(ConstantTable2.ConstantHashValue(8)) = ""
        labels89(ConstantTable2.ConstantHashValue(6)) = ""
        labels89(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels89
        GoTo L119
' Offset 41: four labels, length entry 25, with the same last three ids as L40, L59 and L76.
L86:
        Dim labels90 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels90(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2306479)
        labels90(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels90(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2266581)
        labels90(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2266714)
        labels90(ConstantTable2.ConstantHashValue(7)) = ""
        labels90(ConstantTable2.ConstantHashValue(15)) = ""
        labels90(ConstantTable2.ConstantHashValue(8)) = ""
        labels90(ConstantTable2.ConstantHashValue(6)) = ""
        labels90(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels90
        GoTo L119
' Offset 42: two labels, length entry 4, ending with 2272966.
L87:
        Dim labels91 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels91(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2307033)
        labels91(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels91(ConstantTable2.ConstantHashValue(2)) = ""
        labels91(ConstantTable2.ConstantHashValue(12)) = ""
        labels91(ConstantTable2.ConstantHashValue(7)) = ""
        labels91(ConstantTable2.ConstantHashValue(15)) = ""
        labels91(ConstantTable2.ConstantHashValue(8)) = ""
        labels91(ConstantTable2.ConstantHashValue(6)) = ""
        labels91(ConstantTable2.ConstantHashValue(24)) = ""
        labels91(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels91
        GoTo L119
L88:
        Dim labels92 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels92(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304234)
        labels92(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels92(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels92(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2304302)
        labels92(ConstantTable2.ConstantHashValue(7)) = ""
        labels92(ConstantTable2.ConstantHashValue(15)) = ""
        labels92(ConstantTable2.ConstantHashValue(8)) = ""
        labels92(ConstantTable2.ConstantHashValue(6)) = ""
        labels92(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels92
        GoTo L119
' Offset 44: four labels, length entry 24, writes through entry 6.
L89:
        Dim labels93 As String() = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
        labels93(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2280929)
        labels93(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels93(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels93(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2279024)
        labels93(ConstantTable2.ConstantHashValue(7)) = ""
        labels93(ConstantTable2.ConstantHashValue(15)) = ""
        labels93(ConstantTable2.ConstantHashValue(8)) = ""
        labels93(ConstantTable2.ConstantHashValue(6)) = ""
        result = labels93
        GoTo L119
' Offset 45: two labels, length entry 24.
L90:
        Dim labels94 As String() = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
        labels94(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2289585)
        labels94(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels94(ConstantTable2.ConstantHashValue(2)) = ""
        labels94(ConstantTable2.ConstantHashValue(12)) = ""
        labels94(ConstantTable2.ConstantHashValue(7)) = ""
        labels94(ConstantTable2.ConstantHashValue(15)) = ""
        labels94(ConstantTable2.ConstantHashValue(8)) = ""
        labels94(ConstantTable2.ConstantHashValue(6)) = ""
        result = labels94
        GoTo L119
' Offset 46: three labels, length entry 24.
L91:
        Dim labels95 As String() = New String(ConstantTable2.ConstantHashValue(24) - 1) {}
        labels95(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2280929)
        labels95(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels95(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2279024)
        labels95(ConstantTable2.ConstantHashValue(12)) = ""
        labels95(ConstantTable2.ConstantHashValue(7)) = ""
        labels95(ConstantTable2.ConstantHashValue(15)) = ""
        labels95(ConstantTable2.ConstantHashValue(8)) = ""
        labels95(ConstantTable2.ConstantHashValue(6)) = ""
        result = labels95
        GoTo L119
' Offset 47, the last case before offsets 48 to 99: three labels, length entry 25.
L92:
        Dim labels96 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels96(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304234)
        labels96(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels96(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304302)
        labels96(ConstantTable2.ConstantHashValue(12)) = ""
        labels96(ConstantTable2.ConstantHashValue(7)) = ""
        labels96(ConstantTable2.ConstantHashValue(15)) = ""
        labels96(ConstantTable2.ConstantHashValue(8)) = ""
        labels96(ConstantTable2.ConstantHashValue(6)) = ""
        labels96(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels96
        GoTo L119
' Offset 100. Offsets 106 (L99) and 111 (L104) build identical labels with the same length.
L93:
        ' Three labels, length entry 25. The first id 2297348 also leads L96, L105, L106, L116 and
        ' L118.
        Dim labels97 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels97(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels97(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266619)
        labels97(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2297430)
        labels97(ConstantTable2.ConstantHashValue(12)) = ""
        labels97(ConstantTable2.ConstantHashValue(7)) = ""
        labels97(ConstantTable2.ConstantHashValue(15)) = ""
        labels97(ConstantTable2.ConstantHashValue(8)) = ""
        labels97(ConstantTable2.ConstantHashValue(6)) = ""
        labels97(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels97
        GoTo L119
' Offset 101. Offset 120 (L113) shows the same labels but is sized from entry 4 instead of 25.
L94:
        ' Its three ids appear together only here and at L113.
        Dim labels98 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels98(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297578)
        labels98(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2297545)
        labels98(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2283671)
        labels98(ConstantTable2.ConstantHashValue(12)) = ""
        labels98(ConstantTable2.ConstantHashValue(7)) = ""
        labels98(ConstantTable2.ConstantHashValue(15)) = ""
        labels98(ConstantTable2.ConstantHashValue(8)) = ""
        labels98(ConstantTable2.ConstantHashValue(6)) = ""
        labels98(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels98
        GoTo L119
' Offset 102: two labels with the long entry-48 length and writes through entry 31. No other set
' in the ConstantHashValue(63) table is sized from entry 48.
L95:
        Dim labels99 As String() = New String(ConstantTable2.ConstantHashValue(48) - 1) {}
        labels99(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2250608)
        labels99(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250594)
        labels99(ConstantTable2.ConstantHashValue(2)) = ""
        labels99(ConstantTable2.ConstantHashValue(12)) = ""
        labels99(ConstantTable2.ConstantHashValue(7)) = ""
        labels99(ConstantTable2.ConstantHashValue(15)) = ""
        labels99(ConstantTable2.ConstantHashValue(8)) = ""
        labels99(ConstantTable2.ConstantHashValue(6)) = ""
        labels99(ConstantTable2.ConstantHashValue(24)) = ""
        labels99(ConstantTable2.ConstantHashValue(25)) = ""
        labels99(ConstantTable2.ConstantHashValue(4)) = ""
        labels99(ConstantTable2.ConstantHashValue(3)) = ""
        labels99(ConstantTable2.ConstantHashValue(31)) = ""
        result = labels99
        GoTo L119
' Offset 103: three labels, length entry 25. L118 holds the same three ids but leaves the entry-2
' slot blank and puts the third id in the entry-12 slot.
L96:
        Dim labels100 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels100(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels100(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels100(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2295936)
        labels100(ConstantTable2.ConstantHashValue(12)) = ""
        labels100(ConstantTable2.ConstantHashValue(7)) = ""
        labels100(ConstantTable2.ConstantHashValue(15)) = ""
        labels100(ConstantTable2.ConstantHashValue(8)) = ""
        labels100(ConstantTable2.ConstantHashValue(6)) = ""
        labels100(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels100
        GoTo L119
' Offset 104: three labels, length entry 25. L98 has the single id 2276234 where this set has the
' pair.
L97:
        Dim labels101 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels101(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels101(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels101(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels101(ConstantTable2.ConstantHashValue(12)) = ""
        labels101(ConstantTable2.ConstantHashValue(7)) = ""
        labels101(ConstantTable2.ConstantHashValue(15)) = ""
        labels101(ConstantTable2.ConstantHashValue(8)) = ""
        labels101(ConstantTable2.ConstantHashValue(6)) = ""
        labels101(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels101
        GoTo L119
' Offset 105: two labels, length entry 25.
L98:
        Dim labels102 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels102(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels102(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels102(ConstantTable2.ConstantHashValue(2)) = ""
        labels102(ConstantTable2.ConstantHashValue(12)) = ""
        labels102(ConstantTable2.ConstantHashValue(7)) = ""
        labels102(ConstantTable2.ConstantHashValue(15)) = ""
        labels102(ConstantTable2.ConstantHashValue(8)) = ""
        labels102(ConstantTable2.ConstantHashValue(6)) = ""
        labels102(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels102
        GoTo L119
L99:
        Dim labels103 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels103(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels103(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266619)
        labels103(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2297430)
        labels103(ConstantTable2.ConstantHashValue(12)) = ""
        labels103(ConstantTable2.ConstantHashValue(7)) = ""
        labels103(ConstantTable2.ConstantHashValue(15)) = ""
        labels103(ConstantTable2.ConstantHashValue(8)) = ""
        labels103(ConstantTable2.ConstantHashValue(6)) = ""
        labels103(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels103
        GoTo L119
' Offset 107: three labels, length entry 25. Its first and third ids occur nowhere else.
L100:
        Dim labels104 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels104(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2294446)
        labels104(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272873)
        labels104(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2294559)
        labels104(ConstantTable2.ConstantHashValue(12)) = ""
        labels104(ConstantTable2.ConstantHashValue(7)) = ""
        labels104(ConstantTable2.ConstantHashValue(15)) = ""
        labels104(ConstantTable2.ConstantHashValue(8)) = ""
        labels104(ConstantTable2.ConstantHashValue(6)) = ""
        labels104(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels104
        GoTo L119
' Offset 108: two labels, length entry 25, the second being 2272966.
L101:
        Dim labels105 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels105(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2294644)
        labels105(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2272966)
        labels105(ConstantTable2.ConstantHashValue(2)) = ""
        labels105(ConstantTable2.ConstantHashValue(12)) = ""
        labels105(ConstantTable2.ConstantHashValue(7)) = ""
        labels105(ConstantTable2.ConstantHashValue(15)) = ""
        labels105(ConstantTable2.ConstantHashValue(8)) = ""
        labels105(ConstantTable2.ConstantHashValue(6)) = ""
        labels105(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels105
        GoTo L119
' Offset 109: two labels, length entry 25. The second id matches the entry-1 slot of L28 and of
' the ConstantHashValue(451) offset 2 set.
L102:
        Dim labels106 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels106(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels106(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250632)
        labels106(ConstantTable2.ConstantHashValue(2)) = ""
        labels106(ConstantTable2.ConstantHashValue(12)) = ""
        labels106(ConstantTable2.ConstantHashValue(7)) = ""
        labels106(ConstantTable2.ConstantHashValue(15)) = ""
        labels106(ConstantTable2.ConstantHashValue(8)) = ""
        labels106(ConstantTable2.ConstantHashValue(6)) = ""
        labels106(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels106
        GoTo L119
' Offset 110: three labels, length entry 25. The first two ids are L25's, and the third is L18's
' third.
L103:
        Dim labels107 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels107(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2250608)
        labels107(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2250594)
        labels107(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2244790)
        labels107(ConstantTable2.ConstantHashValue(12)) = ""
        labels107(ConstantTable2.ConstantHashValue(7)) = ""
        labels107(ConstantTable2.ConstantHashValue(15)) = ""
        labels107(ConstantTable2.ConstantHashValue(8)) = ""
        labels107(ConstantTable2.ConstantHashValue(6)) = ""
        labels107(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels107
        GoTo L119
L104:
        Dim labels108 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels108(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels108(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2266619)
        labels108(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2297430)
        labels108(ConstantTable2.ConstantHashValue(12)) = ""
        labels108(ConstantTable2.ConstantHashValue(7)) = ""
        labels108(ConstantTable2.ConstantHashValue(15)) = ""
        labels108(ConstantTable2.ConstantHashValue(8)) = ""
        labels108(ConstantTable2.ConstantHashValue(6)) = ""
        labels108(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels108
        GoTo L119
' Offset 112. Offsets 113 (L106) and 123 (L116) show the same two labels but are sized from
' entries 25 and 3.
L105:
        ' Two labels and the short entry-6 length, writes through entry 8.
        Dim labels109 As String() = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
        labels109(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels109(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels109(ConstantTable2.ConstantHashValue(2)) = ""
        labels109(ConstantTable2.ConstantHashValue(12)) = ""
        labels109(ConstantTable2.ConstantHashValue(7)) = ""
        labels109(ConstantTable2.ConstantHashValue(15)) = ""
        labels109(ConstantTable2.ConstantHashValue(8)) = ""
        result = labels109
        GoTo L119
' Offset 113: two labels, length entry 25, writes through entry 24.
L106:
        Dim labels110 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels110(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels110(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels110(ConstantTable2.ConstantHashValue(2)) = ""
        labels110(ConstantTable2.ConstantHashValue(12)) = ""
        labels110(ConstantTable2.ConstantHashValue(7)) = ""
        labels110(ConstantTable2.ConstantHashValue(15)) = ""
        labels110(ConstantTable2.ConstantHashValue(8)) = ""
        labels110(ConstantTable2.ConstantHashValue(6)) = ""
        labels110(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels110
        GoTo L119
' Offset 114. Offset 121 (L114) shows the same labels but is sized from entry 4 instead of 25.
L107:
        ' Four labels. L108 has the single id 2276234 where this set has the 2273196 and 2273155
        ' pair.
        Dim labels111 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels111(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels111(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels111(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels111(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2295936)
        labels111(ConstantTable2.ConstantHashValue(7)) = ""
        labels111(ConstantTable2.ConstantHashValue(15)) = ""
        labels111(ConstantTable2.ConstantHashValue(8)) = ""
        labels111(ConstantTable2.ConstantHashValue(6)) = ""
        labels111(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels111
        GoTo L119
' Offset 115. Offset 122 (L115) builds identical labels with the same length.
L108:
        Dim labels112 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels112(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels112(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels112(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2295936)
        labels112(ConstantTable2.ConstantHashValue(12)) = ""
        labels112(ConstantTable2.ConstantHashValue(7)) = ""
        labels112(ConstantTable2.ConstantHashValue(15)) = ""
        labels112(ConstantTable2.ConstantHashValue(8)) = ""
        labels112(ConstantTable2.ConstantHashValue(6)) = ""
        labels112(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels112
        GoTo L119
L109:
        Dim labels113 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels113(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304234)
        labels113(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels113(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels113(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2304302)
        labels113(ConstantTable2.ConstantHashValue(7)) = ""
        labels113(ConstantTable2.ConstantHashValue(15)) = ""
        labels113(ConstantTable2.ConstantHashValue(8)) = ""
        labels113(ConstantTable2.ConstantHashValue(6)) = ""
        labels113(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels113
        GoTo L119
L110:
        Dim labels114 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels114(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304370)
        labels114(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels114(ConstantTable2.ConstantHashValue(2)) = ""
        labels114(ConstantTable2.ConstantHashValue(12)) = ""
        labels114(ConstantTable2.ConstantHashValue(7)) = ""
        labels114(ConstantTable2.ConstantHashValue(15)) = ""
        labels114(ConstantTable2.ConstantHashValue(8)) = ""
        labels114(ConstantTable2.ConstantHashValue(6)) = ""
        labels114(ConstantTable2.ConstantHashValue(24)) = ""
        labels114(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels114
        GoTo L119
L111:
        Dim labels115 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels115(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2304234)
        labels115(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels115(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2304302)
        labels115(ConstantTable2.ConstantHashValue(12)) = ""
        labels115(ConstantTable2.ConstantHashValue(7)) = ""
        labels115(ConstantTable2.ConstantHashValue(15)) = ""
        labels115(ConstantTable2.ConstantHashValue(8)) = ""
        labels115(ConstantTable2.ConstantHashValue(6)) = ""
        labels115(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels115
        GoTo L119
' Offset 119: three labels, length entry 25. The middle id is used only here.
L112:
        Dim labels116 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels116(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels116(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2300119)
        labels116(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2295936)
        labels116(ConstantTable2.ConstantHashValue(12)) = ""
        labels116(ConstantTable2.ConstantHashValue(7)) = ""
        labels116(ConstantTable2.ConstantHashValue(15)) = ""
        labels116(ConstantTable2.ConstantHashValue(8)) = ""
        labels116(ConstantTable2.ConstantHashValue(6)) = ""
        labels116(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels116
        GoTo L119
' Offset 120: three labels, length entry 4, writes through entry 25.
L113:
        Dim labels117 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels117(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297578)
        labels117(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2297545)
        labels117(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2283671)
        labels117(ConstantTable2.ConstantHashValue(12)) = ""
        labels117(ConstantTable2.ConstantHashValue(7)) = ""
        labels117(ConstantTable2.ConstantHashValue(15)) = ""
        labels117(ConstantTable2.ConstantHashValue(8)) = ""
        labels117(ConstantTable2.ConstantHashValue(6)) = ""
        labels117(ConstantTable2.ConstantHashValue(24)) = ""
        labels117(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels117
        GoTo L119
' Offset 121: four labels, length entry 4, writes through entry 25.
L114:
        Dim labels118 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels118(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels118(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2273196)
        labels118(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2273155)
        labels118(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2295936)
        labels118(ConstantTable2.ConstantHashValue(7)) = ""
        labels118(ConstantTable2.ConstantHashValue(15)) = ""
        labels118(ConstantTable2.ConstantHashValue(8)) = ""
        labels118(ConstantTable2.ConstantHashValue(6)) = ""
        labels118(ConstantTable2.ConstantHashValue(24)) = ""
        labels118(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels118
        GoTo L119
L115:
        Dim labels119 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels119(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels119(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2276234)
        labels119(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2295936)
        labels119(ConstantTable2.ConstantHashValue(12)) = ""
        labels119(ConstantTable2.ConstantHashValue(7)) = ""
        labels119(ConstantTable2.ConstantHashValue(15)) = ""
        labels119(ConstantTable2.ConstantHashValue(8)) = ""
        labels119(ConstantTable2.ConstantHashValue(6)) = ""
        labels119(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels119
        GoTo L119
' Offset 123: two labels, length entry 3, writes through entry 4. No other set in the
' ConstantHashValue(63) table is sized from entry 3.
L116:
        Dim labels120 As String() = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
        labels120(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels120(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels120(ConstantTable2.ConstantHashValue(2)) = ""
        labels120(ConstantTable2.ConstantHashValue(12)) = ""
        labels120(ConstantTable2.ConstantHashValue(7)) = ""
        labels120(ConstantTable2.ConstantHashValue(15)) = ""
        labels120(ConstantTable2.ConstantHashValue(8)) = ""
        labels120(ConstantTable2.ConstantHashValue(6)) = ""
        labels120(ConstantTable2.ConstantHashValue(24)) = ""
        labels120(ConstantTable2.ConstantHashValue(25)) = ""
        labels120(ConstantTable2.ConstantHashValue(4)) = ""
        result = labels120
        GoTo L119
' Offset 124: four labels, length entry 4. Its second id is used nowhere else.
L117:
        Dim labels121 As String() = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
        labels121(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2296036)
        labels121(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2300821)
        labels121(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2272966)
        labels121(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2295936)
        labels121(ConstantTable2.ConstantHashValue(7)) = ""
        labels121(ConstantTable2.ConstantHashValue(15)) = ""
        labels121(ConstantTable2.ConstantHashValue(8)) = ""
        labels121(ConstantTable2.ConstantHashValue(6)) = ""
        labels121(ConstantTable2.ConstantHashValue(24)) = ""
        labels121(ConstantTable2.ConstantHashValue(25)) = ""
        result = labels121
        GoTo L119
' Offset 125. Here the third slot is blank while the fourth carries a label, so callers cannot
' take the first blank slot as the end of the labels. This block has no GoTo and reaches L119 by
' falling through, so any block placed after it would also run.
L118:
        Dim labels122 As String() = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
        labels122(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2297348)
        labels122(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2248206)
        labels122(ConstantTable2.ConstantHashValue(2)) = ""
        labels122(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2295936)
        labels122(ConstantTable2.ConstantHashValue(7)) = ""
        labels122(ConstantTable2.ConstantHashValue(15)) = ""
        labels122(ConstantTable2.ConstantHashValue(8)) = ""
        labels122(ConstantTable2.ConstantHashValue(6)) = ""
        labels122(ConstantTable2.ConstantHashValue(24)) = ""
        result = labels122
' Single exit for every path. result holds the array from the block that ran, or Nothing if none
' did.
L119:
        ' A caller that indexes the result must test it for Nothing first. Unmatched keys, offsets
        ' 1 and 2 from ConstantHashValue(767), L8 and the unhandled table offsets all arrive here
        ' with result unset.
        Return result
    End Function
End Module
