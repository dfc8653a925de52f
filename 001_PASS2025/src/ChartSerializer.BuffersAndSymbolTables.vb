Partial Module ChartSerializer
    ''' <summary>
    ''' Fills MainBuffer.X and AuxBuffer.X with fixed codes from ConstantTable2. ReDim without
    ''' Preserve drops any earlier contents, so a second call rebuilds both buffers from scratch.
    ''' Slots that are never written keep the Integer default of 0.
    ''' </summary>
    Public Sub InitializeBuffers()
        Dim index As Integer
        Dim state As Integer
        Dim innerState As Integer
        Dim symbolCode As Integer
        Dim firstCode As Integer
        Dim secondCode As Integer

        ' Each pass XORs the stored next state with ConstantHashValue(49) before dispatch. The
        ' order of the cases below is not the order of execution. Changing either the key or any
        ' next-state literal reorders the writes or sends the chain into Case Else.
        With GlobalState.MainBuffer
            state = TrialBoundsThree.GetCaseValue(87)
            ' The only way out of this loop is Case -151. Every other case must eventually lead
            ' there, or the loop never ends.
            Do
                state = state Xor ConstantTable2.ConstantHashValue(49)
                Select Case state
                    Case -174
                        ' A literal -1 is stored here rather than a table value, so this slot
                        ' differs from every other entry in the buffer.
                        .X(index) = -1
                        state = -53
                    Case -173
                        ' Until case -164 sets index to ConstantHashValue(0), index starts from
                        ' the Integer default of 0.
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -51
                    Case -172
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -2
                    Case -171
                        .X(index) = ConstantTable2.ConstantHashValue(629)
                        state = -62
                    Case -170
                        .X(index) = ConstantTable2.ConstantHashValue(161)
                        ' The next state comes from HypothesisSolverA.MapCodeToValue rather than a
                        ' literal. Its result must still XOR with ConstantHashValue(49) to a
                        ' listed case, or the chain restarts.
                        state = HypothesisSolverA.MapCodeToValue(107)
                    Case -169
                        ' .N fixes the upper bound used by the ReDim in case -155. It must be
                        ' assigned before that case runs, and it has to cover every index written
                        ' afterwards, or an IndexOutOfRangeException is raised.
                        .N = ConstantTable2.ConstantHashValue(96)
                        state = -50
                    Case -168
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -14
                    Case -167
                        .X(index) = ConstantTable2.ConstantHashValue(2968)
                        state = -56
                    Case -166
                        .X(index) = ConstantTable2.ConstantHashValue(3659)
                        state = -8
                    Case -165
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -10
                    Case -164
                        index = ConstantTable2.ConstantHashValue(0)
                        state = -12
                    Case -163
                        .X(index) = ConstantTable2.ConstantHashValue(628)
                        state = -11
                    Case -162
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -61
                    Case -161
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -7
                    Case -160
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -3
                    Case -159
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -52
                    Case -158
                        .X(index) = ConstantTable2.ConstantHashValue(2401)
                        state = -1
                    Case -157
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -15
                    Case -156
                        index = index + ConstantTable2.ConstantHashValue(1)
                        state = -55
                    Case -155
                        ' Every write to .X depends on this allocation having already run in the
                        ' chain. X(0) through X(.N) are valid indexes.
                        ReDim .X(.N)
                        state = -9
                    Case -154
                        .X(index) = ConstantTable2.ConstantHashValue(635)
                        state = -49
                    Case -153
                        .X(index) = ConstantTable2.ConstantHashValue(242)
                        state = -16
                    Case -152
                        .X(index) = ConstantTable2.ConstantHashValue(3491)
                        state = -13
                    Case -151
                        ' A Do...Loop While body always runs once, so at least one entry is
                        ' written even if the bounds are reversed. The index is advanced before
                        ' each write, so no slot between entries is skipped.
                        symbolCode = ConstantTable2.ConstantHashValue(64)
                        Do
                            index = index + ConstantTable2.ConstantHashValue(1)
                            ' These entries are stored as ConstantHashValue(0) minus the running
                            ' code, not as the code itself.
                            .X(index) = ConstantTable2.ConstantHashValue(0) - symbolCode
                            symbolCode = symbolCode + ConstantTable2.ConstantHashValue(1)
                        Loop While symbolCode <= ConstantTable2.ConstantHashValue(88)
                        ' This moves index past the last negated entry. The inner cases then write
                        ' at index first and advance afterwards.
                        index = index + ConstantTable2.ConstantHashValue(1)
                        ' This is the same XOR-dispatch pattern, keyed by ConstantHashValue(50).
                        ' Each inner case writes exactly one entry, so the visit order fixes where
                        ' each value lands in .X.
                        innerState = ConstantTable2.ConstantHashValue(26)
                        Do
                            innerState = innerState Xor ConstantTable2.ConstantHashValue(50)
                            Select Case innerState
                                Case 179
                                    .X(index) = ConstantTable2.ConstantHashValue(4781)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 111
                                Case 180
                                    .X(index) = ConstantTable2.ConstantHashValue(4783)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 21
                                Case 181
                                    .X(index) = ConstantTable2.ConstantHashValue(4775)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 17
                                Case 182
                                    .X(index) = ConstantTable2.ConstantHashValue(4785)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 22
                                Case 183
                                    .X(index) = ConstantTable2.ConstantHashValue(4779)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 109
                                Case 184
                                    .X(index) = ConstantTable2.ConstantHashValue(4771)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 19
                                Case 185
                                    .X(index) = ConstantTable2.ConstantHashValue(4784)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    ' This next state is looked up in the table rather than
                                    ' written as a literal. It still has to XOR to a listed case.
                                    innerState = ConstantTable2.ConstantHashValue(66)
                                Case 186
                                    .X(index) = ConstantTable2.ConstantHashValue(4786)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 104
                                Case 187
                                    .X(index) = ConstantTable2.ConstantHashValue(4778)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 27
                                Case 188
                                    .X(index) = ConstantTable2.ConstantHashValue(4770)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 20
                                Case 189
                                    .X(index) = ConstantTable2.ConstantHashValue(4776)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 110
                                Case 190
                                    .X(index) = ConstantTable2.ConstantHashValue(4774)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 25
                                Case 191
                                    .X(index) = ConstantTable2.ConstantHashValue(4772)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 108
                                Case 192
                                    .X(index) = ConstantTable2.ConstantHashValue(4773)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 18
                                Case 193
                                    .X(index) = ConstantTable2.ConstantHashValue(4780)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 31
                                Case 194
                                    .X(index) = ConstantTable2.ConstantHashValue(4777)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 23
                                Case 195
                                    .X(index) = ConstantTable2.ConstantHashValue(4782)
                                    index = index + ConstantTable2.ConstantHashValue(1)
                                    innerState = 24
                                Case 196
                                    ' This case does not advance index after its write, because
                                    ' the two range loops below advance before each of their
                                    ' writes. This keeps the entries contiguous.
                                    .X(index) = ConstantTable2.ConstantHashValue(4787)
                                    firstCode = ConstantTable2.ConstantHashValue(146)
                                    Do
                                        index = index + ConstantTable2.ConstantHashValue(1)
                                        .X(index) = firstCode
                                        firstCode = firstCode + ConstantTable2.ConstantHashValue(1)
                                    Loop While firstCode <= ConstantTable2.ConstantHashValue(98)
                                    secondCode = ConstantTable2.ConstantHashValue(114)
                                    Do
                                        index = index + ConstantTable2.ConstantHashValue(1)
                                        .X(index) = secondCode
                                        secondCode = secondCode + ConstantTable2.ConstantHashValue(1)
                                    Loop While secondCode <= ConstantTable2.ConstantHashValue(170)
                                    ' This leaves only the inner loop. The Exit Do that follows
                                    ' leaves the outer state loop too, and that is the sole exit
                                    ' of the first With block.
                                    Exit Do
                                Case Else
                                    ' An unmatched inner state restarts from
                                    ' ConstantHashValue(26). Entries already written stay in
                                    ' place, and index keeps its current value.
                                    innerState = ConstantTable2.ConstantHashValue(26)
                            End Select
                        Loop
                        Exit Do
                    Case Else
                        ' Any state not listed restarts the chain from its start value. index
                        ' keeps whatever value it had reached.
                        state = TrialBoundsThree.GetCaseValue(87)
                End Select
            Loop
        End With

        With GlobalState.AuxBuffer
            ' AuxBuffer is sized directly, without a state chain. The four writes below must fit
            ' within X(0) through X(.N).
            .N = ConstantTable2.ConstantHashValue(7)
            ReDim .X(.N)
            ' argc is advanced before each write, so the slot at ConstantHashValue(0) is not
            ' written here.
            Dim argc As Integer = ConstantTable2.ConstantHashValue(0)
            argc = argc + ConstantTable2.ConstantHashValue(1)
            ' The first three values use the same keys (161, 242, 3491) as the group codes passed
            ' to ApplySymbolStyle in BuildSymbolTables.
            .X(argc) = ConstantTable2.ConstantHashValue(161)
            argc = argc + ConstantTable2.ConstantHashValue(1)
            .X(argc) = ConstantTable2.ConstantHashValue(242)
            argc = argc + ConstantTable2.ConstantHashValue(1)
            .X(argc) = ConstantTable2.ConstantHashValue(3491)
            argc = argc + ConstantTable2.ConstantHashValue(1)
            .X(argc) = ConstantTable2.ConstantHashValue(4531)
        End With

    End Sub

    ''' <summary>
    ''' Sizes the MainSymbols arrays, styles the SymbolsC entries, and parses the SymbolsA and
    ''' SymbolsB entries from keyed strings. It then sizes ExtraSymbols and calls
    ''' ChartStyler.PopulateSymbols last.
    ''' </summary>
    Public Sub BuildSymbolTables()
        Dim position As Integer
        Dim value As Integer
        Dim selector As Integer
        Dim state As Integer

        With GlobalState.MainSymbols
            .FirstCount = ConstantTable2.ConstantHashValue(206)
            .SecondCount = ConstantTable2.ConstantHashValue(65)
            .ThirdCount = ConstantTable2.ConstantHashValue(65)
            ' Each array holds indexes 0 through its count. Every later index must stay within
            ' that range.
            ReDim .SymbolsC(.FirstCount)
            ReDim .SymbolsA(.SecondCount)
            ReDim .SymbolsB(.ThirdCount)

            ' The style calls come in groups of ten that share a second argument. Every group
            ' except the first uses the same sequence of values: keys 4718, 3464 through 3470, 0,
            ' then 4788.
            value = ConstantTable2.ConstantHashValue(3462)
            ' This is the only call in the first group that passes key 629 instead of 161.
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(629), value)
            value = ConstantTable2.ConstantHashValue(3472)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3473)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(12)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3474)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3484)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3475)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3476)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3485)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(24)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(0)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(25)), ConstantTable2.ConstantHashValue(161), value)
            ' A literal -1 is passed here instead of a table value.
            value = -1
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(4)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(4718)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(3)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3464)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(31)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3465)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(48)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3466)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(18)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3467)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(67)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3468)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(26)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3469)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(68)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(3470)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(64)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(0)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(121)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(4788)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(65)), ConstantTable2.ConstantHashValue(161), value)
            value = ConstantTable2.ConstantHashValue(4718)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(41)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3464)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(120)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3465)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(86)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3466)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(87)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3467)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(88)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3468)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(66)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3469)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(458)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(3470)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(30)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(0)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(102)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(4788)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(107)), ConstantTable2.ConstantHashValue(242), value)
            value = ConstantTable2.ConstantHashValue(4718)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(9)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3464)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(112)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3465)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(10)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3466)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(113)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3467)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(19)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3468)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(20)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3469)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(22)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(3470)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(23)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(0)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(21)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(4788)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(147)), ConstantTable2.ConstantHashValue(628), value)
            value = ConstantTable2.ConstantHashValue(4718)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(110)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3464)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(213)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3465)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(111)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3466)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(118)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3467)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(108)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3468)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(109)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3469)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(27)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(3470)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(114)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(0)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(119)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(4788)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(32)), ConstantTable2.ConstantHashValue(3491), value)
            value = ConstantTable2.ConstantHashValue(4718)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(33)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3464)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(94)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3465)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(5)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3466)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(97)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3467)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(95)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3468)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(258)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3469)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(170)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(3470)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(103)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(0)
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(101)), ConstantTable2.ConstantHashValue(3492), value)
            value = ConstantTable2.ConstantHashValue(4788)
            ' This index uses the same key as FirstCount, so it targets the top slot of SymbolsC.
            ' The ReDim above must keep that bound.
            ButtonImages.ApplySymbolStyle(.SymbolsC(ConstantTable2.ConstantHashValue(206)), ConstantTable2.ConstantHashValue(3492), value)

            ' value is reused here. After the style calls it still holds the 4788 value, and this
            ' machine must overwrite it with .SecondCount before the While loop reads it as its
            ' bound.
            selector = ConstantTable2.ConstantHashValue(15)
            state = -11
            Do
                ' The state is XORed with ConstantHashValue(637) before dispatch. Only case -181
                ' acts on selector, and selector is re-keyed with ConstantHashValue(208) after
                ' each step.
                state = state Xor ConstantTable2.ConstantHashValue(637)
                Select Case state
                    Case -181
                        Select Case selector
                            Case 181
                                ' position must be set here, because the While loop below has no
                                ' initializer of its own.
                                position = ConstantTable2.ConstantHashValue(1)
                                selector = 4
                            Case 182
                                value = .SecondCount
                                selector = 6
                            Case 183
                                ' Selector 183 is the only exit. It must come after both 181 and
                                ' 182 have run, or the While loop uses a stale bound or start.
                                Exit Do
                            Case Else
                                ' An unmatched selector drops to Case Else and re-keys the state
                                ' without changing selector.
                                state = -12
                                Continue Do
                        End Select
                        selector = selector Xor ConstantTable2.ConstantHashValue(208)
                        state = Support.ValueSource.SeedKey(93)
                    Case -180
                        selector = ConstantTable2.ConstantHashValue(15)
                        state = -11
                    Case -179
                        selector = selector Xor ConstantTable2.ConstantHashValue(208)
                        state = Support.ValueSource.SeedKey(93)
                    Case Else
                        state = Support.ValueSource.SeedKey(93)
                End Select
            Loop

            ' This parses SymbolsA(position) through SymbolsA(.SecondCount), one element per pass.
            ' Slot 0 is never parsed. If position starts above value, nothing runs.
            While position <= value
                Dim k As String = StringTable.GetString(2660090)
                ' Str puts a leading space before non-negative numbers, and Trim removes it. For
                ' example, position 12 gives "12" rather than " 12", so the key carries no blank.
                Dim p As String = StringTable.GetString(2660084) & Trim(Str(position))
                ShapeDataIo.ParseSymbol(k, p, .SymbolsA(position))
                position = position + ConstantTable2.ConstantHashValue(1)
            End While

            ' If .ThirdCount is below the start value, no iterations run and SymbolsB stays
            ' unparsed.
            For I46 = ConstantTable2.ConstantHashValue(1) To .ThirdCount
                ' The local names are swapped compared with the While loop above, but the argument
                ' order is the same. The shared string goes first, and the prefix plus number goes
                ' second.
                Dim p As String = StringTable.GetString(2660090)
                Dim k As String = StringTable.GetString(2660075) & Trim(Str(I46))
                ShapeDataIo.ParseSymbol(p, k, .SymbolsB(I46))
            Next I46

            ' Inside this nested With, leading dots refer to ExtraSymbols. After End With they
            ' refer to MainSymbols again.
            With GlobalState.ExtraSymbols
                .FirstCount = ConstantTable2.ConstantHashValue(137)
                .SecondCount = ConstantTable2.ConstantHashValue(0)
                .ThirdCount = ConstantTable2.ConstantHashValue(0)
                ' Explicit 0-based bounds give each array one slot more than its count.
                ReDim .SymbolsC(0 To .FirstCount)
                ReDim .SymbolsA(0 To .SecondCount)
                ReDim .SymbolsB(0 To .ThirdCount)
            End With
            ' This is called last, only after every array in both MainSymbols and ExtraSymbols has
            ' been reallocated.
            ChartStyler.PopulateSymbols()
        End With
    End Sub
End Module
