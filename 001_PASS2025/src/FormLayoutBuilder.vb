Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Fills the control description lists for each page kind of the main window. Every page writes its
''' entries into GRP_No_Name_Val_All by slot number and drives the layout state held in b99.
''' </summary>
Module FormLayoutBuilder

    ''' <summary>
    ''' Adds the buttons and labels for one numbered row. num3 is the row number; it decides the
    ''' slots written and is shown in the button captions.
    ''' </summary>
    Private Sub AddRowButtons(ByVal num3 As Integer, ByRef GRP_No_Name_Val_All() As String, ByRef b99 As PanelLayoutHelper.PanelState)
        ' These Integers start at zero and each is set by one setup step. If the jump from the
        ' first setup step to AddMainButton happens before a given step has run, the variable that
        ' step sets is still zero when the button calls read it. The same holds for the extra
        ' button slots, which would then be plain offsets with num3 missing.
        Dim buttonIndex1 As Integer, buttonIndex3 As Integer, buttonIndex2 As Integer, buttonSpan As Integer, buttonLeft As Integer, rowTop As Integer, rowBottom As Integer
        ' rowText stays Nothing until its setup step runs. VB's & operator treats a Nothing string
        ' as empty text. A caption built before that step would therefore show no row number,
        ' without throwing.
        Dim rowText As String = Nothing
        ' The main button's slot is num3 plus a fixed offset. Rows one apart therefore write slots
        ' one apart, and two rows only share this slot if their numbers are equal.
        Dim baseIndex As Integer = num3 + ConstantHashValue(32)
        ' Each of the three machines has its own state variable and never reads the others'. A
        ' value left behind in one machine cannot steer the next one. The three are also separate
        ' from the num3-based slot variables above.
        Dim state As Integer
        Dim labelState As Integer
        Dim buttonState As Integer
        ' The body runs as three chained state machines: setup, labels, then buttons. Each jumps
        ' to its own start label first.
        GoTo StartState
' Every setup step ends with GoTo Dispatch. The Select below is therefore re-entered once per
' step, and the setup steps run one at a time in the order that the written values lead to after
' the XOR.
Dispatch:
        ' The assigned state is XOR-ed with a fixed key before it is matched. The literal written
        ' to state in a case is not the case label it reaches next.
        state = state Xor ConstantHashValue(271)
        ' XOR with a fixed key maps each input to exactly one output. Two different literals
        ' written to state therefore always reach two different cases, and one literal always
        ' reaches the same case. Only results from 181 to 191 name a setup step.
        Select Case state
            Case 181
                ' Only one row number goes through the fold and label steps. Every other row skips
                ' straight to AddMainButton and builds only its buttons.
                If num3 <> ConstantHashValue(1) Then
                    ' On this path the label machine is skipped entirely. Its BeginFold and
                    ' EndFold are not called and none of its fixed label slots is written by this
                    ' row. Only AddMainButton and the button machine run for it.
                    GoTo AddMainButton
                End If
                ' FoldStart writes the next setup state and jumps back to Dispatch. The matching
                ' row therefore continues through the remaining setup steps, and that chain is its
                ' route into the label machine through case 191.
                GoTo FoldStart
            Case 182
                ' buttonLeft gets the same table value that serves as buttonIndex1's slot offset
                ' and as the slot of one label further down. It is passed as the left position of
                ' all four buttons this method builds, so they share one left edge.
                buttonLeft = ConstantHashValue(141)
                state = 18
                GoTo Dispatch
            Case 183
                ' The first extra button goes to num3 plus ConstantHashValue(141). For num3 = 4
                ' the slot is 4 + ConstantHashValue(141), one past row 3's. Consecutive rows
                ' therefore fill consecutive slots starting from this offset.
                buttonIndex1 = num3 + ConstantHashValue(141)
                state = 21
                GoTo Dispatch
            Case 184
                ' buttonIndex2 uses the offset ConstantHashValue(309), which is also the fixed
                ' slot of a label in the label machine. A row with num3 = 0 would put its button
                ' in that label's slot.
                buttonIndex2 = num3 + ConstantHashValue(309)
                state = 20
                GoTo Dispatch
            Case 185
                ' rowBottom is derived from rowTop. The step that sets rowTop has to run before
                ' this one, or rowBottom is computed from zero.
                rowBottom = rowTop + ConstantHashValue(3)
                state = 19
                GoTo Dispatch
            Case 186
                ' buttonIndex3 uses the offset ConstantHashValue(338), which the label machine
                ' also uses as a label slot. The same overlap for num3 = 0 applies here as for
                ' buttonIndex2.
                buttonIndex3 = num3 + ConstantHashValue(338)
                state = 23
                GoTo Dispatch
            Case 187
                ' buttonSpan is the last argument of every BuildButtonSimple call in this method.
                ' Changing it here changes all four buttons of every row together.
                buttonSpan = ConstantHashValue(91)
                ' This step takes its next state from the constant table instead of a literal.
                ' After the XOR that value has to land on one of the setup cases, or the setup
                ' starts over at StartState.
                state = ConstantHashValue(88)
                GoTo Dispatch
            Case 188
                ' The row number is turned into text once and reused in every caption of this row.
                ' For num3 = 3, rowText is "3".
                rowText = num3.ToString()
                state = 26
                GoTo Dispatch
            Case 189
                ' rowTop is a fixed table value and does not depend on num3. Every row therefore
                ' passes the same rowBottom to its buttons. Rows differ only in their slots and in
                ' the row number inside the captions.
                rowTop = ConstantHashValue(1528)
                state = 22
                GoTo Dispatch
            Case 190
                ' This label is placed at rowTop itself, while the label steps further on use
                ' rowTop plus an offset. The two groups therefore sit on different lines.
                GRP_No_Name_Val_All(ConstantHashValue(114)) = b99.BuildLabelSizedSimple(LookupText(2204641), rowTop)
                state = 16
                GoTo Dispatch
            Case 191
                ' From here control passes to the label machine, and none of the later code jumps
                ' back to Dispatch. No setup step runs once the labels have started, so every
                ' setup value must already be in place at this point.
                GoTo LabelsStart
        End Select
' Entry point of the setup machine, and also where an unmatched state ends up.
StartState:
        ' The label machine starts from the same table value, ConstantHashValue(87). Which case
        ' each machine reaches first depends on the key it XORs with, not on this value alone.
        state = ConstantHashValue(87)
        GoTo Dispatch
LabelsStart:
        GoTo LabelsInit
LabelsDispatch:
        ' The label machine uses its own key. Values written to labelState only make sense under
        ' this key, not under the setup key.
        labelState = labelState Xor ConstantHashValue(633)
        ' Only results from 170 to 176 name a label step. Any other result drops through End
        ' Select into LabelsInit, which resets labelState, so the label steps start again from
        ' their first case.
        Select Case labelState
            Case 170
                ' Labels built here are placed a fixed distance below rowTop. They read rowTop as
                ' the setup machine left it.
                GRP_No_Name_Val_All(ConstantHashValue(32)) = b99.BuildLabelSizedSimple(LookupText(2211267), rowTop + ConstantHashValue(89))
                labelState = 25
                GoTo LabelsDispatch
            Case 171
                ' Same text and position as the label written to slot ConstantHashValue(114) in
                ' the setup machine. Only the slot differs.
                GRP_No_Name_Val_All(ConstantHashValue(93)) = b99.BuildLabelSizedSimple(LookupText(2204641), rowTop)
                labelState = 29
                GoTo LabelsDispatch
            Case 172
                ' The slot ConstantHashValue(338) equals the offset buttonIndex3 adds to num3. The
                ' label sits at the bare offset, and each row's button sits num3 places above it.
                GRP_No_Name_Val_All(ConstantHashValue(338)) = b99.BuildLabelSizedSimple(LookupText(2211331), rowTop + ConstantHashValue(89))
                labelState = 26
                GoTo LabelsDispatch
            Case 173
                ' This label has the same text and the same vertical offset as the one written in
                ' case 172. Its slot, ConstantHashValue(309), is buttonIndex2's offset.
                GRP_No_Name_Val_All(ConstantHashValue(309)) = b99.BuildLabelSizedSimple(LookupText(2211331), rowTop + ConstantHashValue(89))
                labelState = 7
                GoTo LabelsDispatch
            Case 174
                ' The slot ConstantHashValue(141) matches buttonIndex1's offset and the value
                ' given to buttonLeft. This fourth offset label completes the set whose slots
                ' equal the button offsets.
                GRP_No_Name_Val_All(ConstantHashValue(141)) = b99.BuildLabelSizedSimple(LookupText(2211432), rowTop + ConstantHashValue(89))
                ' The next label state comes from the constant table. After the XOR with
                ' ConstantHashValue(633) it has to name a label case, or the label sequence goes
                ' back to LabelsInit.
                labelState = ConstantHashValue(458)
                GoTo LabelsDispatch
            Case 175
                ' Opens a fold on b99. The only exit from this machine goes through CloseFold,
                ' which calls EndFold, so the two calls stay paired on this path.
                b99.BeginFold()
                labelState = 28
                GoTo LabelsDispatch
            Case 176
                ' Leaving the label machine always passes through EndFold before the main button
                ' is built. The main button therefore lies outside the fold.
                GoTo CloseFold
        End Select
LabelsInit:
        ' Every slot the label machine writes is a fixed table value, not one based on num3.
        ' Running this machine for more than one row would write the same entries again.
        labelState = ConstantHashValue(87)
        GoTo LabelsDispatch
CloseFold:
        ' CloseFold is entered only by the jump from case 176. LabelsInit above ends with its own
        ' GoTo and never falls into it. After EndFold, execution falls straight into
        ' AddMainButton, where the skip path from case 181 also arrives.
        b99.EndFold()
AddMainButton:
        ' The caption is built as text, row number, text, row number. For num3 = 3 it is
        ' LookupText(2207768) & "3" & LookupText(2207834) & "3".
        GRP_No_Name_Val_All(baseIndex) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2207768) & rowText & LookupText(2207834) & rowText, LookupText(2207813), ConstantHashValue(4355), ConstantHashValue(3064), "", buttonLeft, rowBottom, buttonSpan)
        ' Both arrival paths build the main button before any step of the button machine runs. The
        ' extra buttons of a row are therefore always written after its main button.
        GoTo ButtonsInit
ButtonsDispatch:
        ' The button machine uses the same key as the label machine, but its case labels are
        ' negative. Reusing a state value from the other machine reaches a different step or none.
        buttonState = buttonState Xor ConstantHashValue(633)
        ' Only results from -179 to -174 name a button step. An unmatched result falls into
        ' ButtonsInit, which calls SelectConstant(78) again for a new starting value.
        Select Case buttonState
            Case -179
                ' This EndFold pairs with the BeginFold in case -178. The values written by the
                ' button steps decide which buttons are built between the two calls.
                b99.EndFold()
                buttonState = -27
                GoTo ButtonsDispatch
            Case -178
                ' Opens a fold for the buttons that follow. The matching EndFold is a separate
                ' case, so the state values must keep that case reachable after this one.
                b99.BeginFold()
                buttonState = -25
                GoTo ButtonsDispatch
            Case -177
                ' This button and the one at buttonIndex3 use the same texts and numbers and
                ' differ only in slot. A caption change must be made in both places.
                GRP_No_Name_Val_All(buttonIndex2) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2207768) & rowText & LookupText(2223312) & rowText, LookupText(2223456), ConstantHashValue(4357), ConstantHashValue(3061), "", buttonLeft, rowBottom, buttonSpan)
                buttonState = -6
                GoTo ButtonsDispatch
            Case -176
                ' This caption follows the main button's pattern, with the row number after the
                ' first text and after the second. It uses its own middle text, second text and
                ' numbers.
                GRP_No_Name_Val_All(buttonIndex1) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2207768) & rowText & LookupText(2223581) & rowText, LookupText(2223753), ConstantHashValue(4356), ConstantHashValue(3073), "", buttonLeft, rowBottom, buttonSpan)
                ' The next state comes from an external call. If ComputeSelectorCode(122) returns
                ' a different value, the sequence goes to another step or restarts at ButtonsInit.
                buttonState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                GoTo ButtonsDispatch
            Case -175
                ' Built with exactly the texts and numbers of the buttonIndex2 button. The slot,
                ' num3 plus its own offset, is the only difference.
                GRP_No_Name_Val_All(buttonIndex3) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2207768) & rowText & LookupText(2223312) & rowText, LookupText(2223456), ConstantHashValue(4357), ConstantHashValue(3061), "", buttonLeft, rowBottom, buttonSpan)
                ' ButtonsLast writes -8 to buttonState and dispatches again. The case that value
                ' reaches depends on the key, and the method only ends once a value reaches the
                ' Return case.
                GoTo ButtonsLast
            Case -174
                ' The only normal exit of this method. Every path must end at this case.
                Return
        End Select
ButtonsInit:
        ' The first button state also comes from an external call, SelectConstant(78). Its return
        ' value decides where the button sequence starts.
        buttonState = SampleSizeCalculator2.SelectConstant(78)
        GoTo ButtonsDispatch
FoldStart:
        ' FoldStart is reached only from case 181, when num3 equals ConstantHashValue(1). It hands
        ' the setup chain its next value, which is the route that leads that one row into the
        ' label machine and its fold.
        state = 17
        GoTo Dispatch
ButtonsLast:
        ' This is the last hop after the buttonIndex3 step. As with every state here, the written
        ' value only takes effect after the XOR.
        buttonState = -8
        GoTo ButtonsDispatch
    End Sub

    ''' <summary>
    ''' Builds one long text from nineteen looked-up parts. Each line holds a shorter run of the
    ''' same parts, and the lines are joined longest first with a separator between them.
    ''' </summary>
    Private Function BuildListText() As String
        ' Each partN holds one looked-up text and is Nothing until its lookup step runs. The parts
        ' are looked up two at a time in separate steps, and the state chain decides the order of
        ' those steps.
        Dim part2 As String = Nothing, part3 As String = Nothing, part4 As String = Nothing, part5 As String = Nothing
        Dim part6 As String = Nothing, part7 As String = Nothing, part8 As String = Nothing, part9 As String = Nothing
        Dim part10 As String = Nothing, part11 As String = Nothing, part12 As String = Nothing, part13 As String = Nothing
        Dim part14 As String = Nothing, part15 As String = Nothing, part16 As String = Nothing, part17 As String = Nothing
        Dim part18 As String = Nothing, part19 As String = Nothing
        ' line1 to line18 and lastLine each take the chain part19, part18, part17 and onward down
        ' to some part. Each following line stops one part earlier: line1 reaches part1, line2
        ' stops at part2, and lastLine is part19 alone.
        Dim line1 As String = Nothing, line2 As String = Nothing, line3 As String = Nothing, line4 As String = Nothing
        Dim line5 As String = Nothing, line6 As String = Nothing, line7 As String = Nothing, line8 As String = Nothing
        Dim line9 As String = Nothing, line10 As String = Nothing, line11 As String = Nothing, line12 As String = Nothing
        Dim line13 As String = Nothing, line14 As String = Nothing, line15 As String = Nothing, line16 As String = Nothing
        Dim line17 As String = Nothing, line18 As String = Nothing
        Dim lastLine As String = Nothing
        ' state drives the outer steps. innerState is used only inside case 178, to build line2.
        Dim state As Integer
        Dim innerState As Integer
        ' part1 is looked up before the state machine starts. It appears only in line1, the
        ' longest line.
        Dim part1 As String = LookupText(2222508)
        ' StartState gives state its first value from the constant table before the first
        ' dispatch.
        GoTo StartState
Dispatch:
        ' A state that matches no case falls out of the Select into StartState and restarts from
        ' the first lookup step.
        state = state Xor ConstantHashValue(61)
        ' Results from 172 to 190 name a step, and lookup steps and line steps are mixed here. A
        ' line step only picks up parts whose lookups have already run. A part still Nothing at
        ' that moment adds no text to the line.
        Select Case state
            Case 172
                ' Case 172 is the only step split across a label. part2 is set here, part3 is set
                ' at SetPart3 below, and SetPart3 then writes the next state.
                part2 = LookupText(2222608)
                GoTo SetPart3
            Case 173
                ' Worked example: with part19 = "a", part18 = "b" and part17 = "c", line17 is
                ' "abc" and line18 is "ab".
                line17 = part19 & part18 & part17
                line18 = part19 & part18
                state = 15
                GoTo Dispatch
            Case 174
                ' String.Concat joins the array in index order, not in the order the slots are
                ' assigned. Where a part lands in the line depends only on its ConstantHashValue
                ' key.
                Dim parts(ConstantHashValue(25) - 1) As String
                ' Every array in this function gives each part the same key: part19 gets key 0,
                ' part18 key 1, part17 key 2, and so on. Because of this, the parts keep one
                ' relative order in every line they appear in.
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                parts(ConstantHashValue(6)) = part12
                parts(ConstantHashValue(24)) = part11
                ' Slots left unassigned stay Nothing, and String.Concat treats Nothing elements as
                ' empty strings. Leftover slots add no text.
                line11 = String.Concat(parts)
                ' line12 leaves out part11 and is sized by part11's key, ConstantHashValue(24).
                ' The same holds for every array here that leaves parts out: its length is the key
                ' of the first part it leaves out.
                Dim parts2(ConstantHashValue(24) - 1) As String
                parts2(ConstantHashValue(0)) = part19
                parts2(ConstantHashValue(1)) = part18
                parts2(ConstantHashValue(2)) = part17
                parts2(ConstantHashValue(12)) = part16
                parts2(ConstantHashValue(7)) = part15
                parts2(ConstantHashValue(15)) = part14
                parts2(ConstantHashValue(8)) = part13
                parts2(ConstantHashValue(6)) = part12
                ' line12 is line11 without part11's text.
                line12 = String.Concat(parts2)
                state = 11
                GoTo Dispatch
            Case 175
                ' Any line that uses part10 or part11 needs this step to have run first. Otherwise
                ' the missing part is Nothing and the line is shorter than its place in the chain
                ' suggests.
                part10 = LookupText(2232178)
                part11 = LookupText(2232166)
                state = 2
                GoTo Dispatch
            Case 176
                ' Every key written must be below the array length given in the Dim. Otherwise the
                ' assignment throws IndexOutOfRangeException.
                Dim parts(ConstantHashValue(3) - 1) As String
                ' Case 176 builds line9, which runs from part19 down to part9, and line10, which
                ' stops at part10. Both use the shared keys, so their parts come out in the same
                ' relative order as in every other line.
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                parts(ConstantHashValue(6)) = part12
                parts(ConstantHashValue(24)) = part11
                parts(ConstantHashValue(25)) = part10
                parts(ConstantHashValue(4)) = part9
                line9 = String.Concat(parts)
                ' line10 leaves out part9, so its array is sized by part9's key,
                ' ConstantHashValue(4).
                Dim parts2(ConstantHashValue(4) - 1) As String
                parts2(ConstantHashValue(0)) = part19
                parts2(ConstantHashValue(1)) = part18
                parts2(ConstantHashValue(2)) = part17
                parts2(ConstantHashValue(12)) = part16
                parts2(ConstantHashValue(7)) = part15
                parts2(ConstantHashValue(15)) = part14
                parts2(ConstantHashValue(8)) = part13
                parts2(ConstantHashValue(6)) = part12
                parts2(ConstantHashValue(24)) = part11
                parts2(ConstantHashValue(25)) = part10
                line10 = String.Concat(parts2)
                state = 31
                GoTo Dispatch
            Case 177
                ' part7 is first needed by line7 and part6 by line6. Every longer line uses both.
                part6 = LookupText(2230813)
                part7 = LookupText(2236156)
                state = 7
                GoTo Dispatch
            Case 178
                ' line1 is the only line that contains every part, part1 included. It is written
                ' first in the final text.
                Dim parts(ConstantHashValue(121) - 1) As String
                ' part1 goes to key ConstantHashValue(64), which is also the length of the line2
                ' array below. That key is the one slot only line1 fills.
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                parts(ConstantHashValue(6)) = part12
                parts(ConstantHashValue(24)) = part11
                parts(ConstantHashValue(25)) = part10
                parts(ConstantHashValue(4)) = part9
                parts(ConstantHashValue(3)) = part8
                parts(ConstantHashValue(31)) = part7
                parts(ConstantHashValue(48)) = part6
                parts(ConstantHashValue(18)) = part5
                parts(ConstantHashValue(67)) = part4
                parts(ConstantHashValue(26)) = part3
                parts(ConstantHashValue(68)) = part2
                parts(ConstantHashValue(64)) = part1
                ' line2 is produced inside this same case, after line1, by the inner machine. The
                ' outer chain does not continue until the inner machine hands control back.
                line1 = String.Concat(parts)
                ' The inner machine builds line2 and then hands control back to the outer one.
                ' line2 is the full chain without part1.
                GoTo InnerStart
InnerDispatch:
                ' The inner state uses its own key, and its case labels are negative. An unmatched
                ' value falls to InnerStart and restarts the inner sequence.
                innerState = innerState Xor ConstantHashValue(633)
                ' Results from -184 to -182 name an inner step. Only case -183 touches the outer
                ' state; the other inner steps leave it alone.
                Select Case innerState
                    Case -184
                        ' line2 leaves out part1, so this array is sized by part1's key,
                        ' ConstantHashValue(64).
                        Dim innerParts(ConstantHashValue(64) - 1) As String
                        innerParts(ConstantHashValue(0)) = part19
                        innerParts(ConstantHashValue(1)) = part18
                        innerParts(ConstantHashValue(2)) = part17
                        innerParts(ConstantHashValue(12)) = part16
                        innerParts(ConstantHashValue(7)) = part15
                        innerParts(ConstantHashValue(15)) = part14
                        innerParts(ConstantHashValue(8)) = part13
                        innerParts(ConstantHashValue(6)) = part12
                        innerParts(ConstantHashValue(24)) = part11
                        innerParts(ConstantHashValue(25)) = part10
                        innerParts(ConstantHashValue(4)) = part9
                        innerParts(ConstantHashValue(3)) = part8
                        innerParts(ConstantHashValue(31)) = part7
                        innerParts(ConstantHashValue(48)) = part6
                        innerParts(ConstantHashValue(18)) = part5
                        innerParts(ConstantHashValue(67)) = part4
                        innerParts(ConstantHashValue(26)) = part3
                        innerParts(ConstantHashValue(68)) = part2
                        line2 = String.Concat(innerParts)
                        ' After the XOR, -2 has to reach the step that sets the outer state.
                        ' Otherwise the inner sequence starts over from SeedKey(80).
                        innerState = -2
                        GoTo InnerDispatch
                    Case -183
                        ' The outer state has to be set before leaving through the exit case. The
                        ' jump back to Dispatch then continues with the step chosen here.
                        state = 6
                        innerState = -3
                        GoTo InnerDispatch
                    Case -182
                        ' Returns to the outer dispatch with the state set two steps earlier. The
                        ' inner machine runs only once per call.
                        GoTo Dispatch
                End Select
InnerStart:
                ' The inner start value comes from an external call, SeedKey(80). Its return value
                ' decides which inner step runs first.
                innerState = Support.ValueSource.SeedKey(80)
                GoTo InnerDispatch
            Case 179
                ' part12 and part13 feed line12 and line13 and every longer line.
                part12 = LookupText(2236121)
                part13 = LookupText(2236109)
                state = 8
                GoTo Dispatch
            Case 180
                ' line15 holds part19 down to part15 and is sized by part14's key,
                ' ConstantHashValue(15).
                Dim parts(ConstantHashValue(15) - 1) As String
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                line15 = String.Concat(parts)
                ' line16 is the chain down to part16, written out directly. It must stay in the
                ' same part order as the array-built lines.
                line16 = part19 & part18 & part17 & part16
                state = 28
                GoTo Dispatch
            Case 181
                ' part19 is the only part in every line and forms lastLine by itself. part18 is in
                ' every line except lastLine.
                part18 = LookupText(2236214)
                part19 = LookupText(2255004)
                state = 3
                GoTo Dispatch
            Case 182
                ' part8 and part9 belong to line9 and the longer lines. line10 to line18 do not
                ' read them.
                part8 = LookupText(2254977)
                part9 = LookupText(2255082)
                state = 30
                GoTo Dispatch
            Case 183
                ' line3 runs from part19 down to part3 and is sized by part2's key. line4, built
                ' next in the same step, stops at part4.
                Dim parts(ConstantHashValue(68) - 1) As String
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                parts(ConstantHashValue(6)) = part12
                parts(ConstantHashValue(24)) = part11
                parts(ConstantHashValue(25)) = part10
                parts(ConstantHashValue(4)) = part9
                parts(ConstantHashValue(3)) = part8
                parts(ConstantHashValue(31)) = part7
                parts(ConstantHashValue(48)) = part6
                parts(ConstantHashValue(18)) = part5
                parts(ConstantHashValue(67)) = part4
                parts(ConstantHashValue(26)) = part3
                line3 = String.Concat(parts)
                Dim parts2(ConstantHashValue(26) - 1) As String
                parts2(ConstantHashValue(0)) = part19
                parts2(ConstantHashValue(1)) = part18
                parts2(ConstantHashValue(2)) = part17
                parts2(ConstantHashValue(12)) = part16
                parts2(ConstantHashValue(7)) = part15
                parts2(ConstantHashValue(15)) = part14
                parts2(ConstantHashValue(8)) = part13
                parts2(ConstantHashValue(6)) = part12
                parts2(ConstantHashValue(24)) = part11
                parts2(ConstantHashValue(25)) = part10
                parts2(ConstantHashValue(4)) = part9
                parts2(ConstantHashValue(3)) = part8
                parts2(ConstantHashValue(31)) = part7
                parts2(ConstantHashValue(48)) = part6
                parts2(ConstantHashValue(18)) = part5
                parts2(ConstantHashValue(67)) = part4
                line4 = String.Concat(parts2)
                state = 13
                GoTo Dispatch
            Case 184
                ' part17 is first needed by line17 and part16 by line16. All longer lines use
                ' both.
                part16 = LookupText(2258933)
                part17 = LookupText(2258892)
                state = 4
                GoTo Dispatch
            Case 185
                ' part15 is first needed by line15 and part14 by line14. All longer lines use
                ' both.
                part14 = LookupText(2256961)
                part15 = LookupText(2257385)
                state = 9
                GoTo Dispatch
            Case 186
                ' line13 runs from part19 down to part13 and is sized by part12's key. line14
                ' stops at part14 and is sized by part13's key.
                Dim parts(ConstantHashValue(6) - 1) As String
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                line13 = String.Concat(parts)
                Dim parts2(ConstantHashValue(8) - 1) As String
                parts2(ConstantHashValue(0)) = part19
                parts2(ConstantHashValue(1)) = part18
                parts2(ConstantHashValue(2)) = part17
                parts2(ConstantHashValue(12)) = part16
                parts2(ConstantHashValue(7)) = part15
                parts2(ConstantHashValue(15)) = part14
                line14 = String.Concat(parts2)
                state = 5
                GoTo Dispatch
            Case 187
                ' line7 runs from part19 down to part7 and line8 down to part8. Their arrays are
                ' sized by part6's key and part7's key.
                Dim parts(ConstantHashValue(48) - 1) As String
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                parts(ConstantHashValue(6)) = part12
                parts(ConstantHashValue(24)) = part11
                parts(ConstantHashValue(25)) = part10
                parts(ConstantHashValue(4)) = part9
                parts(ConstantHashValue(3)) = part8
                parts(ConstantHashValue(31)) = part7
                line7 = String.Concat(parts)
                Dim parts2(ConstantHashValue(31) - 1) As String
                parts2(ConstantHashValue(0)) = part19
                parts2(ConstantHashValue(1)) = part18
                parts2(ConstantHashValue(2)) = part17
                parts2(ConstantHashValue(12)) = part16
                parts2(ConstantHashValue(7)) = part15
                parts2(ConstantHashValue(15)) = part14
                parts2(ConstantHashValue(8)) = part13
                parts2(ConstantHashValue(6)) = part12
                parts2(ConstantHashValue(24)) = part11
                parts2(ConstantHashValue(25)) = part10
                parts2(ConstantHashValue(4)) = part9
                parts2(ConstantHashValue(3)) = part8
                line8 = String.Concat(parts2)
                state = 1
                GoTo Dispatch
            Case 188
                ' line5 runs from part19 down to part5 and line6 down to part6. Their arrays are
                ' sized by part4's key and part5's key.
                Dim parts(ConstantHashValue(67) - 1) As String
                parts(ConstantHashValue(0)) = part19
                parts(ConstantHashValue(1)) = part18
                parts(ConstantHashValue(2)) = part17
                parts(ConstantHashValue(12)) = part16
                parts(ConstantHashValue(7)) = part15
                parts(ConstantHashValue(15)) = part14
                parts(ConstantHashValue(8)) = part13
                parts(ConstantHashValue(6)) = part12
                parts(ConstantHashValue(24)) = part11
                parts(ConstantHashValue(25)) = part10
                parts(ConstantHashValue(4)) = part9
                parts(ConstantHashValue(3)) = part8
                parts(ConstantHashValue(31)) = part7
                parts(ConstantHashValue(48)) = part6
                parts(ConstantHashValue(18)) = part5
                line5 = String.Concat(parts)
                Dim parts2(ConstantHashValue(18) - 1) As String
                parts2(ConstantHashValue(0)) = part19
                parts2(ConstantHashValue(1)) = part18
                parts2(ConstantHashValue(2)) = part17
                parts2(ConstantHashValue(12)) = part16
                parts2(ConstantHashValue(7)) = part15
                parts2(ConstantHashValue(15)) = part14
                parts2(ConstantHashValue(8)) = part13
                parts2(ConstantHashValue(6)) = part12
                parts2(ConstantHashValue(24)) = part11
                parts2(ConstantHashValue(25)) = part10
                parts2(ConstantHashValue(4)) = part9
                parts2(ConstantHashValue(3)) = part8
                parts2(ConstantHashValue(31)) = part7
                parts2(ConstantHashValue(48)) = part6
                line6 = String.Concat(parts2)
                ' As in other steps, the next state comes from the table. It has to map to a
                ' handled case through the XOR, or the function starts over at StartState.
                state = ConstantHashValue(4)
                GoTo Dispatch
            Case 189
                ' part4 is first needed by line4 and part5 by line5.
                part4 = LookupText(2257504)
                part5 = LookupText(2257492)
                state = 0
                GoTo Dispatch
            Case 190
                ' The shortest line is part19 alone. After it the text is assembled.
                lastLine = part19
                ' JoinLines runs without going back to Dispatch. Any line still unbuilt at this
                ' point stays Nothing and contributes no text.
                GoTo JoinLines
        End Select
StartState:
        ' This is the first outer state. The sequence from here reaches JoinLines only through
        ' case 190.
        state = ConstantHashValue(102)
        GoTo Dispatch
SetPart3:
        ' This is the second half of case 172: part3 is looked up here, and then the chain
        ' continues with state 12.
        part3 = LookupText(2228153)
        state = 12
        GoTo Dispatch
JoinLines:
        ' Lines and separators alternate by key. As with the other arrays, the final order follows
        ' the ConstantHashValue keys, not the assignment order.
        Dim lines(ConstantHashValue(23) - 1) As String
        ' Keys alternate between a line and the shared separator. The first nineteen keys follow
        ' the same sequence the part arrays use, and further keys come after
        ' ConstantHashValue(64).
        lines(ConstantHashValue(0)) = line1
        ' The same separator text follows every line. Only the closing text written at the end
        ' differs.
        lines(ConstantHashValue(1)) = LookupText(2257592)
        lines(ConstantHashValue(2)) = line2
        lines(ConstantHashValue(12)) = LookupText(2257592)
        lines(ConstantHashValue(7)) = line3
        lines(ConstantHashValue(15)) = LookupText(2257592)
        lines(ConstantHashValue(8)) = line4
        lines(ConstantHashValue(6)) = LookupText(2257592)
        lines(ConstantHashValue(24)) = line5
        lines(ConstantHashValue(25)) = LookupText(2257592)
        lines(ConstantHashValue(4)) = line6
        lines(ConstantHashValue(3)) = LookupText(2257592)
        lines(ConstantHashValue(31)) = line7
        lines(ConstantHashValue(48)) = LookupText(2257592)
        lines(ConstantHashValue(18)) = line8
        lines(ConstantHashValue(67)) = LookupText(2257592)
        lines(ConstantHashValue(26)) = line9
        lines(ConstantHashValue(68)) = LookupText(2257592)
        lines(ConstantHashValue(64)) = line10
        lines(ConstantHashValue(121)) = LookupText(2257592)
        lines(ConstantHashValue(65)) = line11
        lines(ConstantHashValue(41)) = LookupText(2257592)
        lines(ConstantHashValue(120)) = line12
        lines(ConstantHashValue(86)) = LookupText(2257592)
        lines(ConstantHashValue(87)) = line13
        lines(ConstantHashValue(88)) = LookupText(2257592)
        lines(ConstantHashValue(66)) = line14
        lines(ConstantHashValue(458)) = LookupText(2257592)
        lines(ConstantHashValue(30)) = line15
        lines(ConstantHashValue(102)) = LookupText(2257592)
        lines(ConstantHashValue(107)) = line16
        lines(ConstantHashValue(9)) = LookupText(2257592)
        lines(ConstantHashValue(112)) = line17
        lines(ConstantHashValue(10)) = LookupText(2257592)
        lines(ConstantHashValue(113)) = line18
        lines(ConstantHashValue(19)) = LookupText(2257592)
        lines(ConstantHashValue(20)) = lastLine
        ' Closing text after the last separator. It is the final element of the result.
        lines(ConstantHashValue(22)) = LookupText(2257695)
        ' Slots that were never assigned, and lines still Nothing, add nothing to the result. A
        ' missing line leaves no placeholder, only the separators that were written around it.
        Return String.Concat(lines)
    End Function

    ''' <summary>
    ''' Fills the page description for the page kind in tecrenum. It sets Title, GRP_Cnt and the
    ''' contents of GRP_No_Name_Val_All, and it drives b99's layout calls.
    ''' </summary>
    Public Sub FillControlLayout(ByRef tecrenum As Integer, ByRef Title As String, ByRef GRP_Cnt As Integer,
                                 ByRef GRP_No_Name_Val_All() As String, ByRef b99 As PanelLayoutHelper.PanelState)
        ' joined and the items start as Nothing. joined is rebuilt several times within a page,
        ' and each caption that appends it takes the value present at that moment.
        Dim joined As String = Nothing, item1 As String = Nothing, item2 As String = Nothing, item3 As String = Nothing, item4 As String = Nothing, item5 As String = Nothing
        ' metrics is used only on page 5. That page sets three of its fields before passing it to
        ' LayoutWithStyle.
        Dim metrics As PanelLayoutHelper.LayoutMetrics
        Dim item6 As String, item7 As String
        ' Page kinds are contiguous values above a base. Subtracting the base turns them into the
        ' case numbers 0 to 9.
        Dim selector As Integer = tecrenum
        ' pageId is set only on page 3.
        Dim pageId As Integer
        Dim listA As String, listB As String, listC As String, listD As String, combinedList As String, searchText As String, wrappedList As String
        ' buttonLeft, buttonWidth and buttonTop are the positions page 3 uses for the buttons it
        ' builds directly. AddRowButtons keeps its own, separate buttonLeft.
        Dim buttonLeft As Integer, buttonWidth As Integer, buttonTop As Integer
        ' idx1 to idx4 are the loop counters for page 3's four number lists. rowNo counts the rows
        ' passed to AddRowButtons.
        Dim idx1 As Integer, idx2 As Integer, idx3 As Integer, idx4 As Integer, rowNo As Integer
        ' leftA, leftB and leftC are the check-column bases of pages 4, 5 and 6.
        Dim leftA As Integer, leftB As Integer, leftC As Integer
        ' state drives page 2's steps and state2 drives page 9's. Each page assigns its variable
        ' at its start label before the first dispatch.
        Dim state As Integer
        Dim state2 As Integer

        ' If the subtraction overflows Integer, VB's default overflow checking throws
        ' OverflowException instead of falling through to the end.
        Select Case selector - ConstantHashValue(1218)
            ' Page 0 only sets the title here. It shares the full build at BuildInfoPage with no
            ' other branch.
            Case 0
                ' Pages 0 and 1 set the same title text. Pages 2, 4, 5, 6, 9 and the selection
                ' page use it as well; only page 3 sets another.
                Title = LookupText(2248000)
                ' BuildInfoPage is placed after the selection page in the code. It sets GRP_Cnt,
                ' resizes the array and returns, without coming back here.
                GoTo BuildInfoPage
            ' Built like BuildInfoPage but written out separately. The two differ in the typed
            ' button argument, the third title and footer text, and the button set, so a change to
            ' one is not seen by the other.
            Case 1
                Title = LookupText(2248000)
                ' GRP_Cnt is ByRef, so the caller sees the new count. It has to be set before the
                ' ReDim that reads it.
                GRP_Cnt = ConstantHashValue(299)
                ' The array length is GRP_Cnt plus a fixed count. Every slot written below must be
                ' smaller than that, or it throws IndexOutOfRangeException.
                ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                ' The third argument is a Boolean made from a comparison of two constants, not a
                ' value read at run time.
                b99.SetPageVisibility(ConstantHashValue(843), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Every page that builds controls writes slot ConstantHashValue(1) with a cell
                ' from FormatCellWithValue or FormatCellRange. Here the caption first goes through
                ' ResolveCaption, with an empty second argument.
                GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellWithValue(ConstantHashValue(12), ConstantHashValue(4373), b99.ResolveCaption(LookupText(2248142), ""), ConstantHashValue(306))
                GRP_No_Name_Val_All(ConstantHashValue(295)) = b99.FormatPlain(LookupText(2251569))
                ' The last argument is ConstantHashValue(1218), the same table value that is
                ' subtracted from the selector to choose the page.
                GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251574), ConstantHashValue(1), ConstantHashValue(3378), ConstantHashValue(4359), "", ConstantHashValue(1218))
                ' This call uses the same method as the button above, with ConstantHashValue(0) as
                ' the third argument and an empty sixth argument.
                GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(0), ConstantHashValue(4069), ConstantHashValue(2834), "", ConstantHashValue(149))
                GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248760))
                GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2248831))
                GRP_No_Name_Val_All(ConstantHashValue(272)) = b99.FormatPlain(LookupText(2248821))
                GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
                ' Pages 0 and 1 end this range button with ConstantHashValue(1192). Pages 2, 4, 5,
                ' 6, 9 and the selection page end the same button with ConstantHashValue(176).
                GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(1192))
                GRP_No_Name_Val_All(ConstantHashValue(273)) = b99.FormatPlain(LookupText(2270597))
                GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildRangeButton(CType(ConstantHashValue(120), Enums._RangeType), LookupText(2270689), LookupText(2270664), ConstantHashValue(274), ConstantHashValue(4360))
                GRP_No_Name_Val_All(ConstantHashValue(282)) = b99.FormatPlain(LookupText(2277199))
                ' Pages 0 and 1 both put a FormatRaw entry in slot ConstantHashValue(298), each
                ' with its own text. Most other text slots use FormatPlain.
                GRP_No_Name_Val_All(ConstantHashValue(298)) = b99.FormatRaw(LookupText(2278090))
                ' From here on, page 1 differs from page 0. Page 0 fills slot ConstantHashValue(7)
                ' with a different range button and adds a tool button, a typed button and more
                ' range buttons. Page 1 has only this button and the one at ConstantHashValue(15).
                GRP_No_Name_Val_All(ConstantHashValue(7)) = b99.BuildRangeButton(CType(ConstantHashValue(252), Enums._RangeType), LookupText(2278175), LookupText(2278265), ConstantHashValue(729), ConstantHashValue(2850))
                GRP_No_Name_Val_All(ConstantHashValue(299)) = b99.FormatRaw(LookupText(2278249))
                GRP_No_Name_Val_All(ConstantHashValue(15)) = b99.BuildRangeButton(CType(ConstantHashValue(212), Enums._RangeType), LookupText(2278326), LookupText(2278272), ConstantHashValue(2502), ConstantHashValue(2842))
                ' Padding is set before the heading labels that follow. Moving it after them
                ' changes which controls are laid out with it.
                b99.SetPadding(ConstantHashValue(141), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(304)) = b99.FormatPlain(LookupText(2274416))
                ' This label block, with the same texts, recurs on every page that has a default
                ' button, except page 3. Only the slots vary between pages.
                GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
                GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(109))
                ' Only the default button is inside this fold. BuildLabelForIndex just before it
                ' refers to the same slot as the button built here.
                b99.BeginFold()
                ' Pages 0, 1, 2, 9 and the selection page use BuildDefaultButton here. Pages 3 to
                ' 6 build this slot with BuildButtonSimple and an empty first text.
                GRP_No_Name_Val_All(ConstantHashValue(109)) = b99.BuildDefaultButton()
                b99.EndFold()
                ' LayoutDefault reads the array as filled so far. The controls written after it
                ' are not part of that layout call.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), GRP_No_Name_Val_All, b99)
                ' These five calls in this order follow the layout call on pages 0, 1, 4, 5, 6 and
                ' the selection page. Page 3 makes them without any layout call, and page 2 splits
                ' them across two steps.
                GRP_No_Name_Val_All(ConstantHashValue(236)) = b99.BuildLabelA()
                GRP_No_Name_Val_All(ConstantHashValue(209)) = b99.BuildLabelC()
                GRP_No_Name_Val_All(ConstantHashValue(297)) = b99.FormatDefault()
                GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
                GRP_No_Name_Val_All(ConstantHashValue(136)) = b99.TextHeadingC()
                ' The four titles share every numeric argument; only the text changes. Each text
                ' reappears below in a MakeFooter call, in the same order, with
                ' ConstantHashValue(219) in place of ConstantHashValue(211).
                GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.MakeTitle(LookupText(2278391), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(45)) = b99.MakeTitle(LookupText(2278372), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(307)) = b99.FormatPlain(LookupText(2266613))
                ' BuildFullButtonHeight with these arguments also appears on pages 0, 2 and 9.
                ' Pages 3 to 6 and the selection page use BuildSpacedButtonSimple at this point
                ' instead.
                GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266595), LookupText(2266585), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel receives the array after the titles and the spaced button are
                ' written. It can use everything up to this point.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4374), GRP_No_Name_Val_All, b99, ConstantHashValue(85))
                ' The sequence after LayoutPanel is the same on pages 0, 1, 4, 5 and 6: SetPadding
                ' with the same pair, TextHeadingE, SetMargins, then the footers. Only the first
                ' margin value differs between those pages.
                b99.SetPadding(ConstantHashValue(218), ConstantHashValue(85))
                GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.TextHeadingE()
                b99.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(212)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(47)) = b99.MakeFooter(LookupText(2278391), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(524)) = b99.MakeFooter(LookupText(2278372), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' This closing FormatPlain text is shared by pages 0, 1, 2, 4, 5, 6 and 9. The
                ' selection page uses its own text.
                GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
                ' The buttons between SavePage and RestorePage are built with the margins set
                ' right after SavePage.
                b99.SavePage()
                ' For the button block, the second margin value changes from
                ' ConstantHashValue(206) to ConstantHashValue(309). The same change follows
                ' SavePage on pages 0, 1, 4, 5, 6, 9 and the selection page.
                b99.SetMargins(ConstantHashValue(98), ConstantHashValue(309))
                ' Every BuildButtonBasic call on pages 0 and 1 ends with ConstantHashValue(223).
                ' Within each page, the fourth argument is what sets the buttons apart.
                GRP_No_Name_Val_All(ConstantHashValue(54)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2266850), LookupText(2266898), ConstantHashValue(733), ConstantHashValue(223))
                ' This button and the next three take the four title texts as their first text.
                ' The order is the second title, then the first, the third and the fourth.
                GRP_No_Name_Val_All(ConstantHashValue(59)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2270613), LookupText(2248760), ConstantHashValue(225), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2248885), LookupText(2248831), ConstantHashValue(224), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2278391), LookupText(2281870), ConstantHashValue(3053), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2278372), LookupText(2282190), ConstantHashValue(3336), ConstantHashValue(223))
                ' RestorePage comes before LayoutColumns. The second group of buttons is laid out
                ' in columns rather than with the saved-page margins.
                b99.RestorePage()
                ' After this call, page 1's six buttons have the same slots, texts and numbers as
                ' page 0's last six. Only LayoutColumns' first argument differs:
                ' ConstantHashValue(136) here, ConstantHashValue(264) on page 0.
                b99.LayoutColumns(ConstantHashValue(136), ConstantHashValue(27), ConstantHashValue(309))
                GRP_No_Name_Val_All(ConstantHashValue(309)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2290680), LookupText(2280558), ConstantHashValue(4367), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(505)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280602), LookupText(2280700), ConstantHashValue(4368), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(215)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280673), LookupText(2280815), ConstantHashValue(4369), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(105)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280806), LookupText(2280897), ConstantHashValue(4370), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280998), LookupText(2277711), ConstantHashValue(4371), ConstantHashValue(223))
                GRP_No_Name_Val_All(ConstantHashValue(472)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2277782), LookupText(2277771), ConstantHashValue(4372), ConstantHashValue(223))
                ' Page 1 returns here and never reaches BuildInfoPage.
                Return
            ' Page 2 builds its controls through a state machine. Its only exit is the Return
            ' step.
            Case 2
                Title = LookupText(2248000)
                GoTo Case2Start
Case2Dispatch:
                ' A state that matches no case falls to Case2Start and restarts the page from its
                ' first step.
                state = state Xor ConstantHashValue(52)
                ' Results from 184 to 205 name a step. The steps mix array writes with calls that
                ' change b99, such as SetMargins, SavePage and BeginFold. The order the state
                ' chain produces is therefore also the order b99 receives those calls.
                Select Case state
                    Case 184
                        ' Page 9 and the selection page build these three slots with the same
                        ' calls. The only difference is the second text of the slot
                        ' ConstantHashValue(51) button, which is LookupText(2300186) there.
                        GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2303037), LookupText(2309299))
                        GRP_No_Name_Val_All(ConstantHashValue(563)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2309434), LookupText(2309536))
                        GRP_No_Name_Val_All(ConstantHashValue(658)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2309529), LookupText(2309511))
                        ' Page 2 calls SavePage in cases 185 and 199, but RestorePage only here.
                        b99.RestorePage()
                        b99.LayoutColumns(ConstantHashValue(264), ConstantHashValue(206), ConstantHashValue(309))
                        state = 102
                        GoTo Case2Dispatch
                    Case 185
                        GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.TextHeadingE()
                        b99.SavePage()
                        ' Unlike the SetMargins call in case 199, this one keeps
                        ' ConstantHashValue(206) as its second value.
                        b99.SetMargins(ConstantHashValue(137), ConstantHashValue(206))
                        GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(42)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        state = 18
                        GoTo Case2Dispatch
                    Case 186
                        GRP_No_Name_Val_All(ConstantHashValue(272)) = b99.FormatPlain(LookupText(2248821))
                        GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
                        GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(176))
                        GRP_No_Name_Val_All(ConstantHashValue(273)) = b99.FormatPlain(LookupText(2270597))
                        ' item1 is also set in cases 193 and 194. A join step picks up whichever
                        ' of these values was written last.
                        item1 = LookupText(2309781)
                        state = 100
                        GoTo Case2Dispatch
                    Case 187
                        ' This caption reads joined. It relies on a step that composes joined
                        ' having run earlier in the sequence, or the caption is built from
                        ' Nothing.
                        GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellWithValue(ConstantHashValue(15), ConstantHashValue(4375), b99.ResolveCaption(joined, ""), ConstantHashValue(137))
                        ' The FormatPlain text here, LookupText(2310009), is the one the selection
                        ' page writes to the same slot when tecrenum is ConstantHashValue(3050).
                        GRP_No_Name_Val_All(ConstantHashValue(295)) = b99.FormatPlain(LookupText(2310009))
                        GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2310068), LookupText(2251544), ConstantHashValue(728))
                        GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248760))
                        GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2248831))
                        state = 23
                        GoTo Case2Dispatch
                    Case 188
                        ' Page 2's titles are spread over cases 188, 192 and 200. The state chain
                        ' therefore also decides the order in which they are written to the array.
                        GRP_No_Name_Val_All(ConstantHashValue(180)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2308260), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(274)) = b99.MakeTitle(LookupText(2278372), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(109)) = b99.MakeTitle(LookupText(2308443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(472)) = b99.MakeTitle(LookupText(2307303), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        state = 101
                        GoTo Case2Dispatch
                    Case 189
                        ' BuildSeparator is called only here in this method.
                        GRP_No_Name_Val_All(ConstantHashValue(147)) = b99.BuildSeparator(ConstantHashValue(4))
                        ' BuildLabelPlain is also called only here.
                        GRP_No_Name_Val_All(ConstantHashValue(297)) = b99.BuildLabelPlain(LookupText(2307672))
                        GRP_No_Name_Val_All(ConstantHashValue(299)) = b99.FormatPlain(LookupText(2297269))
                        ' Page 1 builds a range button with the same kind, texts and first number
                        ' at slot ConstantHashValue(15), ending in ConstantHashValue(2842). Page 2
                        ' puts it at slot ConstantHashValue(7), ending in ConstantHashValue(2840).
                        GRP_No_Name_Val_All(ConstantHashValue(7)) = b99.BuildRangeButton(CType(ConstantHashValue(212), Enums._RangeType), LookupText(2278326), LookupText(2278272), ConstantHashValue(2502), ConstantHashValue(2840))
                        ' The first padding value, ConstantHashValue(137), is the same value page
                        ' 2 passes first to SetMargins.
                        b99.SetPadding(ConstantHashValue(137), ConstantHashValue(206))
                        state = 105
                        GoTo Case2Dispatch
                    Case 190
                        GRP_No_Name_Val_All(ConstantHashValue(522)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2297226), LookupText(2297311), ConstantHashValue(649), ConstantHashValue(652))
                        GRP_No_Name_Val_All(ConstantHashValue(298)) = b99.FormatPlain(LookupText(2297298))
                        GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(340), Enums._RangeType), LookupText(2297400), LookupText(2297374), ConstantHashValue(1930), ConstantHashValue(2450))
                        ' Page 2 makes three BeginFold and three EndFold calls, spread over cases
                        ' 190, 195, 196 and 204. The fold opened here is not closed in this step.
                        b99.BeginFold()
                        GRP_No_Name_Val_All(ConstantHashValue(654)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2297366), LookupText(2297400), ConstantHashValue(137))
                        state = 97
                        GoTo Case2Dispatch
                    Case 191
                        GRP_No_Name_Val_All(ConstantHashValue(43)) = b99.MakeFooter(LookupText(2308260), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(301)) = b99.MakeFooter(LookupText(2278372), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(474)) = b99.MakeFooter(LookupText(2307303), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(657)) = b99.MakeFooter(LookupText(2297452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
                        state = 106
                        GoTo Case2Dispatch
                    Case 192
                        GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
                        GRP_No_Name_Val_All(ConstantHashValue(136)) = b99.TextHeadingC()
                        b99.SetMargins(ConstantHashValue(137), ConstantHashValue(206))
                        GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(448)) = b99.MakeTitle(LookupText(2297421), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        ' The next state comes from the constant table, as in the other machines.
                        state = ConstantHashValue(68)
                        GoTo Case2Dispatch
                    Case 193
                        ' The selection page writes this same button to slot
                        ' ConstantHashValue(71), with the same final number,
                        ' ConstantHashValue(650). Case 190 builds a similar button at
                        ' ConstantHashValue(522) that ends with ConstantHashValue(652).
                        GRP_No_Name_Val_All(ConstantHashValue(71)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2297226), LookupText(2297311), ConstantHashValue(649), ConstantHashValue(650))
                        ' Case 198 joins item1, item3, item4 and item5. Which values it sees
                        ' depends on whether this step or case 197 wrote those items last.
                        item1 = LookupText(2297569)
                        item3 = LookupText(2297541)
                        item4 = LookupText(2295900)
                        item5 = LookupText(2296053)
                        state = 107
                        GoTo Case2Dispatch
                    Case 194
                        ' ReDim without Preserve clears the array. This step must run before any
                        ' step that writes a slot, or those entries are lost.
                        GRP_Cnt = ConstantHashValue(448)
                        ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                        ' Page 2 calls SetPageVisibility first here, with ConstantHashValue(84).
                        ' Case 200 calls it a second time with other values.
                        b99.SetPageVisibility(ConstantHashValue(84), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                        item1 = LookupText(2296169)
                        item2 = LookupText(2296134)
                        state = 104
                        GoTo Case2Dispatch
                    Case 195
                        b99.EndFold()
                        ' Pages 2 and 9 and the selection page pass ConstantHashValue(1) as the
                        ' first argument to LayoutDefault. Pages 0, 1, 4 and 6 pass
                        ' ConstantHashValue(0).
                        PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), GRP_No_Name_Val_All, b99)
                        GRP_No_Name_Val_All(ConstantHashValue(11)) = b99.BuildLabelA()
                        GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.BuildLabelC()
                        GRP_No_Name_Val_All(ConstantHashValue(471)) = b99.FormatDefault()
                        state = 109
                        GoTo Case2Dispatch
                    Case 196
                        GRP_No_Name_Val_All(ConstantHashValue(304)) = b99.FormatPlain(LookupText(2274416))
                        GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
                        GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(28))
                        b99.BeginFold()
                        ' The fold around the default button is still open at the end of this
                        ' step.
                        GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildDefaultButton()
                        state = 110
                        GoTo Case2Dispatch
                    Case 197
                        item3 = LookupText(2296316)
                        item4 = LookupText(2296277)
                        item5 = LookupText(2296337)
                        ' item6 is set only here on page 2, and it is the last item of the join
                        ' below.
                        item6 = LookupText(2294376)
                        ' Items are joined with the same separator text between them, ordered by
                        ' slot key. Unused slots add nothing.
                        Dim parts(ConstantHashValue(3) - 1) As String
                        ' Six item entries and five separator entries are written to this array.
                        ' Their slots, not the order of the writes, decide how they appear in
                        ' joined.
                        parts(ConstantHashValue(0)) = item1
                        parts(ConstantHashValue(1)) = LookupText(2294634)
                        parts(ConstantHashValue(2)) = item2
                        parts(ConstantHashValue(12)) = LookupText(2294634)
                        parts(ConstantHashValue(7)) = item3
                        parts(ConstantHashValue(15)) = LookupText(2294634)
                        parts(ConstantHashValue(8)) = item4
                        parts(ConstantHashValue(6)) = LookupText(2294634)
                        parts(ConstantHashValue(24)) = item5
                        parts(ConstantHashValue(25)) = LookupText(2294634)
                        parts(ConstantHashValue(4)) = item6
                        ' Cases 197, 198 and 201 all overwrite joined. Case 187, which reads it,
                        ' gets whichever was written last.
                        joined = String.Concat(parts)
                        state = 22
                        GoTo Case2Dispatch
                    Case 198
                        ' This join leaves out item2. The button in this same step uses the
                        ' result, so its caption sees exactly this join. The items themselves
                        ' still come from whichever earlier steps set them.
                        Dim parts(ConstantHashValue(6) - 1) As String
                        parts(ConstantHashValue(0)) = item1
                        parts(ConstantHashValue(1)) = LookupText(2294634)
                        parts(ConstantHashValue(2)) = item3
                        parts(ConstantHashValue(12)) = LookupText(2294634)
                        parts(ConstantHashValue(7)) = item4
                        parts(ConstantHashValue(15)) = LookupText(2294634)
                        parts(ConstantHashValue(8)) = item5
                        joined = String.Concat(parts)
                        ' The button text is a fixed prefix followed by the joined item list.
                        ' Changing the items or their separator changes this text.
                        GRP_No_Name_Val_All(ConstantHashValue(152)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2301108), LookupText(2301282) & joined, ConstantHashValue(264))
                        ' These three range buttons appear with the same arguments at the same
                        ' slots on page 9 and the selection page.
                        GRP_No_Name_Val_All(ConstantHashValue(398)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2301328), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(670))
                        GRP_No_Name_Val_All(ConstantHashValue(520)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2300186), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(671))
                        GRP_No_Name_Val_All(ConstantHashValue(521)) = b99.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), LookupText(2309536), LookupText(2297374), ConstantHashValue(645), ConstantHashValue(651))
                        state = 19
                        GoTo Case2Dispatch
                    Case 199
                        b99.SavePage()
                        b99.SetMargins(ConstantHashValue(137), ConstantHashValue(309))
                        ' The slot ConstantHashValue(55) button ends with LookupText(2300855)
                        ' here. Page 9 and the selection page use LookupText(2301328) for it.
                        GRP_No_Name_Val_All(ConstantHashValue(85)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300330), LookupText(2300415))
                        GRP_No_Name_Val_All(ConstantHashValue(194)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300360), LookupText(2266850))
                        GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300489), LookupText(2300855))
                        state = 21
                        GoTo Case2Dispatch
                    Case 200
                        GRP_No_Name_Val_All(ConstantHashValue(72)) = b99.MakeTitle(LookupText(2300801), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(307)) = b99.FormatPlain(LookupText(2266613))
                        GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266595), LookupText(2266585), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                        ' LayoutGridB is called by page 2, page 9 and the selection page, each
                        ' with its own first table value.
                        PanelLayoutHelper.LayoutGridB(ConstantHashValue(4376), GRP_No_Name_Val_All, b99, ConstantHashValue(85), ConstantHashValue(1))
                        ' The page visibility is set again after LayoutGridB, using
                        ' ConstantHashValue(218) and ConstantHashValue(85). Other pages pass the
                        ' same pair to SetPadding after LayoutPanel.
                        b99.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                        state = 20
                        GoTo Case2Dispatch
                    Case 201
                        ' Case 201 replaces item2 to item4 and joins them with item1 into the
                        ' four-item filter text. item1 comes from whichever step set it last.
                        item2 = LookupText(2300871)
                        item3 = LookupText(2298926)
                        item4 = LookupText(2321973)
                        Dim parts(ConstantHashValue(6) - 1) As String
                        parts(ConstantHashValue(0)) = item1
                        parts(ConstantHashValue(1)) = LookupText(2294634)
                        parts(ConstantHashValue(2)) = item2
                        parts(ConstantHashValue(12)) = LookupText(2294634)
                        parts(ConstantHashValue(7)) = item3
                        parts(ConstantHashValue(15)) = LookupText(2294634)
                        parts(ConstantHashValue(8)) = item4
                        joined = String.Concat(parts)
                        ' Page 9 and the selection page build the same button, with the same
                        ' prefix text, at slot ConstantHashValue(518).
                        GRP_No_Name_Val_All(ConstantHashValue(518)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2322011), LookupText(2301282) & joined, ConstantHashValue(264))
                        state = 103
                        GoTo Case2Dispatch
                    Case 202
                        ' The range buttons at slots ConstantHashValue(8), (13), (14), (17) and
                        ' (519) appear with the same arguments on page 9 and the selection page.
                        GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2322084), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(641))
                        GRP_No_Name_Val_All(ConstantHashValue(13)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2301328), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(670))
                        GRP_No_Name_Val_All(ConstantHashValue(14)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2300186), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(671))
                        GRP_No_Name_Val_All(ConstantHashValue(17)) = b99.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), LookupText(2309536), LookupText(2297374), ConstantHashValue(645), ConstantHashValue(646))
                        GRP_No_Name_Val_All(ConstantHashValue(519)) = b99.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2322200), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(672))
                        state = 108
                        GoTo Case2Dispatch
                    Case 203
                        GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322177), LookupText(2270613))
                        GRP_No_Name_Val_All(ConstantHashValue(60)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322278), LookupText(2248885))
                        GRP_No_Name_Val_All(ConstantHashValue(57)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322389), LookupText(2324647))
                        GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2324624), LookupText(2324705))
                        GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2323696), LookupText(2278372))
                        state = 96
                        GoTo Case2Dispatch
                    Case 204
                        ' This EndFold closes a fold left open by an earlier step. One range
                        ' button is built after it, and then the next button gets its own
                        ' BeginFold and EndFold.
                        b99.EndFold()
                        GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildRangeButton(CType(ConstantHashValue(220), Enums._RangeType), LookupText(2310391), LookupText(2310709), ConstantHashValue(3341), ConstantHashValue(601))
                        b99.BeginFold()
                        GRP_No_Name_Val_All(ConstantHashValue(749)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2310697), LookupText(2310391), ConstantHashValue(137))
                        b99.EndFold()
                        state = 16
                        GoTo Case2Dispatch
                    ' The only exit from page 2. Every state path must eventually reach this case.
                    Case 205
                        Return
                End Select
Case2Start:
                ' Page 2's first state comes from ConstantHashValue(631), the same table value
                ' page 3 uses as listA's loop start.
                state = ConstantHashValue(631)
                GoTo Case2Dispatch
            ' Page 3 builds four number lists and the list text. It then adds one group of buttons
            ' per row through AddRowButtons.
            Case 3
                ' Page 3 is the only page with its own title text.
                Title = LookupText(2310693)
                GRP_Cnt = ConstantHashValue(116)
                ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                ' pageId serves as both the page visibility argument and the last argument of the
                ' typed buttons. It is also the offset added to CurrentTop below, so changing it
                ' moves those buttons.
                pageId = ConstantHashValue(191)
                b99.SetPageVisibility(pageId, ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Here slot ConstantHashValue(1) is filled by FormatCellRange, and the looked-up
                ' caption is passed directly without ResolveCaption.
                GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellRange(ConstantHashValue(0), ConstantHashValue(4377), ConstantHashValue(4378), LookupText(2310656), ConstantHashValue(85))
                GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.FormatPlain(LookupText(2248760))
                GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248821))
                GRP_No_Name_Val_All(ConstantHashValue(15)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2297421), LookupText(2310753), ConstantHashValue(174), ConstantHashValue(2844))
                GRP_No_Name_Val_All(ConstantHashValue(7)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2310736), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(3055))
                GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2310834))
                GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), LookupText(2310784), LookupText(2270592), ConstantHashValue(194), ConstantHashValue(3051))
                GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), LookupText(2310889), LookupText(2310857), ConstantHashValue(194), ConstantHashValue(3052))
                listA = LookupText(2310980)
                ' Each pass appends one entry wrapped on both sides by the same text. If the start
                ' key is above the end key, the loop runs zero times and listA stays the lead text
                ' alone.
                For idx1 = ConstantHashValue(631) To ConstantHashValue(339)
                    ' The entry is the loop value negated. For idx1 = 5 the entry is "-5", and for
                    ' idx1 = -3 it is "3".
                    listA = listA & LookupText(2311099) & CStr(-CDbl(idx1.ToString())) & LookupText(2311099)
                Next
                ' listB, listC and listD repeat listA's loop, each with its own lead text and pair
                ' of table bounds. For bounds 2 to 4 the loop would append -2, -3 and -4, each
                ' wrapped in LookupText(2311099).
                listB = LookupText(2317631)
                For idx2 = ConstantHashValue(505) To ConstantHashValue(116)
                    listB = listB & LookupText(2311099) & CStr(-CDbl(idx2.ToString())) & LookupText(2311099)
                Next
                listC = LookupText(2317635)
                For idx3 = ConstantHashValue(33) To ConstantHashValue(89)
                    listC = listC & LookupText(2311099) & CStr(-CDbl(idx3.ToString())) & LookupText(2311099)
                Next
                listD = LookupText(2317724)
                For idx4 = ConstantHashValue(967) To ConstantHashValue(149)
                    listD = listD & LookupText(2311099) & CStr(-CDbl(idx4.ToString())) & LookupText(2311099)
                Next
                ' The combined list repeats listA, listC and listD under separate headings. listB
                ' is not part of it and is used only in wrappedList.
                Dim listParts(ConstantHashValue(68) - 1) As String
                listParts(ConstantHashValue(0)) = LookupText(2317792)
                listParts(ConstantHashValue(1)) = listC
                listParts(ConstantHashValue(2)) = listD
                listParts(ConstantHashValue(12)) = listA
                listParts(ConstantHashValue(7)) = LookupText(2317786)
                listParts(ConstantHashValue(15)) = listC
                listParts(ConstantHashValue(8)) = listD
                listParts(ConstantHashValue(6)) = LookupText(2317775)
                listParts(ConstantHashValue(24)) = listC
                listParts(ConstantHashValue(25)) = listD
                listParts(ConstantHashValue(4)) = listA
                listParts(ConstantHashValue(3)) = LookupText(2318075)
                listParts(ConstantHashValue(31)) = listC
                listParts(ConstantHashValue(48)) = listA
                listParts(ConstantHashValue(18)) = LookupText(2318062)
                listParts(ConstantHashValue(67)) = listD
                listParts(ConstantHashValue(26)) = listA
                ' combinedList is used only by the typed button at slot ConstantHashValue(9),
                ' further down.
                combinedList = String.Concat(listParts)
                ' searchText is the same on every call, because BuildListText takes no input.
                searchText = BuildListText()
                ' listB is enclosed between an opening and a closing text. The result is the list
                ' for the slot ConstantHashValue(8) button.
                wrappedList = LookupText(2318020) & listB & LookupText(2318132)
                GRP_No_Name_Val_All(ConstantHashValue(147)) = b99.FormatPlain(LookupText(2336331))
                ' buttonLeft is the left position of the three buttons placed from buttonTop.
                ' buttonWidth is passed to the typed buttons at slots ConstantHashValue(24) and
                ' ConstantHashValue(8).
                buttonLeft = ConstantHashValue(141)
                buttonWidth = ConstantHashValue(530)
                ' This typed button carries searchText, the result of BuildListText, as its sixth
                ' argument. Where the other typed buttons pass buttonWidth, it passes
                ' ConstantHashValue(206).
                GRP_No_Name_Val_All(ConstantHashValue(66)) = b99.BuildTypedButtonSimple(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2336433), ConstantHashValue(1), ConstantHashValue(4379), ConstantHashValue(3049), searchText, ConstantHashValue(206), ConstantHashValue(0), pageId)
                GRP_No_Name_Val_All(ConstantHashValue(88)) = b99.FormatPlain(LookupText(2270597))
                GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildTypedButtonSimple(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2342008), ConstantHashValue(0), ConstantHashValue(4380), ConstantHashValue(3074), LookupText(2341981), buttonWidth, ConstantHashValue(0), pageId)
                ' CurrentTop is read once at this point. The buttons below share this top, except
                ' the folded one, which is moved further down by an extra fixed amount.
                buttonTop = b99.CurrentTop + pageId
                ' The three buttons placed from buttonTop share buttonLeft and all end with
                ' ConstantHashValue(19).
                GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2342068), LookupText(2342049), ConstantHashValue(4381), ConstantHashValue(4382), "", buttonLeft, buttonTop, ConstantHashValue(19))
                GRP_No_Name_Val_All(ConstantHashValue(4)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2301328), LookupText(2342041), ConstantHashValue(4383), ConstantHashValue(3075), "", buttonLeft, buttonTop, ConstantHashValue(19))
                b99.BeginFold()
                GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300186), LookupText(2340312), ConstantHashValue(4384), ConstantHashValue(4385), "", buttonLeft, buttonTop + ConstantHashValue(309), ConstantHashValue(19))
                b99.EndFold()
                GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildTypedButtonSimple(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2340304), ConstantHashValue(0), ConstantHashValue(4386), ConstantHashValue(3077), wrappedList, buttonWidth, ConstantHashValue(0), pageId)
                ' The combined-list button uses ConstantHashValue(735) as its width instead of
                ' buttonWidth.
                GRP_No_Name_Val_All(ConstantHashValue(9)) = b99.BuildTypedButtonSimple(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2340402), ConstantHashValue(0), ConstantHashValue(4387), ConstantHashValue(3058), combinedList, ConstantHashValue(735), ConstantHashValue(0), pageId)
                ' BuildRangeButtonText is called only on page 3, with pageId as its last argument.
                GRP_No_Name_Val_All(ConstantHashValue(108)) = b99.BuildRangeButtonText(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2340372), LookupText(2342049), ConstantHashValue(806), ConstantHashValue(3062), "", ConstantHashValue(0), ConstantHashValue(0), pageId)
                GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildRangeButtonText(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2270689), LookupText(2297311), ConstantHashValue(3803), ConstantHashValue(3056), "", ConstantHashValue(0), ConstantHashValue(0), pageId)
                ' One call per row number. Each row writes slots of its own number plus fixed
                ' offsets, so the array must be long enough for the highest row number in this
                ' range.
                For rowNo = ConstantHashValue(1) To ConstantHashValue(65)
                    ' The array and b99 are passed ByRef. AddRowButtons writes into this same
                    ' array without resizing it, and its fold and label calls go to the same b99.
                    AddRowButtons(rowNo, GRP_No_Name_Val_All, b99)
                Next
                ' The row buttons are all built before this SetPadding call and the label block
                ' that follows it.
                b99.SetPadding(ConstantHashValue(89), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(113)) = b99.FormatPlain(LookupText(2274416))
                ' Page 3 builds two BuildLabelTextBasic labels with their own texts. Other pages
                ' build one, with LookupText(2274377).
                GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.BuildLabelTextBasic(LookupText(2340450), ConstantHashValue(1), ConstantHashValue(207))
                GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.BuildLabelTextBasic(LookupText(2340533), ConstantHashValue(1), ConstantHashValue(207))
                GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(86))
                b99.BeginFold()
                ' This is the same BuildButtonSimple call that pages 4 to 6 use for their
                ' default-slot button; only the slot differs.
                GRP_No_Name_Val_All(ConstantHashValue(86)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), "", LookupText(2274355), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(0), ConstantHashValue(507), ConstantHashValue(12))
                b99.EndFold()
                GRP_No_Name_Val_All(ConstantHashValue(10)) = b99.BuildLabelA()
                GRP_No_Name_Val_All(ConstantHashValue(199)) = b99.BuildLabelC()
                GRP_No_Name_Val_All(ConstantHashValue(523)) = b99.FormatDefault()
                GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.BuildLabelB()
                GRP_No_Name_Val_All(ConstantHashValue(19)) = b99.TextHeadingC()
                GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(68)) = b99.MakeTitle(LookupText(2339786), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' These last two titles pass ConstantHashValue(1) as the second argument, where
                ' every other title passes ConstantHashValue(15).
                GRP_No_Name_Val_All(ConstantHashValue(26)) = b99.MakeTitle(LookupText(2329649), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(67)) = b99.MakeTitle(LookupText(2329636), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(20)) = b99.FormatPlain(LookupText(2266613))
                GRP_No_Name_Val_All(ConstantHashValue(87)) = b99.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266585), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Page 3 returns without calling any PanelLayoutHelper layout method, unlike pages
                ' 0, 1, 4, 5 and 6.
                Return
            ' Pages 4, 5 and 6 follow the same pattern but differ in check columns, slot numbers
            ' and texts. An edit to one page does not carry over to the others.
            Case 4
                Title = LookupText(2248000)
                ' The array size comes from ConstantHashValue(298) here and from
                ' ConstantHashValue(218) on pages 5 and 6.
                GRP_Cnt = ConstantHashValue(298)
                ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                b99.SetPageVisibility(ConstantHashValue(116), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Pages 4 to 6 all pass ConstantHashValue(2) as the first argument. Page 0 passes
                ' ConstantHashValue(1) and page 1 passes ConstantHashValue(12).
                GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellWithValue(ConstantHashValue(2), ConstantHashValue(4388), b99.ResolveCaption(LookupText(2329716), ""), ConstantHashValue(116))
                ' Check boxes sit in two columns, leftA and leftA plus a fixed offset. Each column
                ' has two rows, at ConstantHashValue(161) and ConstantHashValue(68).
                leftA = ConstantHashValue(1220)
                ' The last two arguments are the same for all four check columns on this page.
                GRP_No_Name_Val_All(ConstantHashValue(9)) = b99.BuildCheckColumn(LookupText(2329876), leftA, ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(112)) = b99.BuildCheckColumn(LookupText(2351387), leftA, ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(113)) = b99.BuildCheckColumn(LookupText(2351466), leftA + ConstantHashValue(212), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(19)) = b99.BuildCheckColumn(LookupText(2351428), leftA + ConstantHashValue(212), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(44)) = b99.FormatPlain(LookupText(2251569))
                ' Pages 4, 5 and 6 build this typed button with identical arguments. Page 9 and
                ' the selection page build it with ConstantHashValue(1850) in place of
                ' ConstantHashValue(2105).
                GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(1), ConstantHashValue(1869), ConstantHashValue(2105), "", ConstantHashValue(338))
                GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248760))
                GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2248831))
                GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.FormatPlain(LookupText(2248821))
                GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
                GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(176))
                GRP_No_Name_Val_All(ConstantHashValue(45)) = b99.FormatPlain(LookupText(2270597))
                ' Pages 4, 5 and 6 all put this kind ConstantHashValue(88) range button, with the
                ' same arguments, at slot ConstantHashValue(8).
                GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2351603), LookupText(2270664), ConstantHashValue(274), ConstantHashValue(3125))
                ' FormatQuoted is used only on page 4. Pages 5 and 6 write LookupText(2351730) to
                ' a text slot with FormatPlain.
                GRP_No_Name_Val_All(ConstantHashValue(209)) = b99.FormatQuoted(LookupText(2351730), ConstantHashValue(1562))
                ' Page 4's range button at slot ConstantHashValue(2) uses LookupText(2351719) and
                ' ConstantHashValue(3071). Pages 5 and 6 use LookupText(2372785) and
                ' ConstantHashValue(2452).
                GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), LookupText(2351719), LookupText(2270592), ConstantHashValue(332), ConstantHashValue(3071))
                GRP_No_Name_Val_All(ConstantHashValue(220)) = b99.FormatPlain(LookupText(2351683))
                ' Tool buttons take only a type, with no text or position arguments.
                GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' This is the only BuildFullButtonSize call with button type
                ' ConstantHashValue(213). The others pass ConstantHashValue(1).
                GRP_No_Name_Val_All(ConstantHashValue(15)) = b99.BuildFullButtonSize(CType(ConstantHashValue(213), Enums._ButtonType), LookupText(2351781), LookupText(2351767), ConstantHashValue(338))
                GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildRangeButton(CType(ConstantHashValue(631), Enums._RangeType), LookupText(2351905), LookupText(2351881), ConstantHashValue(332), ConstantHashValue(3072))
                ' Only the slot ConstantHashValue(4) range button is folded here. Pages 5 and 6
                ' build a similar button at the same slot with no fold around it.
                b99.BeginFold()
                GRP_No_Name_Val_All(ConstantHashValue(4)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2352025), LookupText(2278265), ConstantHashValue(253), ConstantHashValue(2456))
                b99.EndFold()
                GRP_No_Name_Val_All(ConstantHashValue(212)) = b99.FormatPlain(LookupText(2358342))
                ' Pages 4, 5 and 6 build the range button at slot ConstantHashValue(105) with the
                ' same arguments.
                GRP_No_Name_Val_All(ConstantHashValue(105)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2358424), LookupText(2297311), ConstantHashValue(4241), ConstantHashValue(2479))
                ' The first padding value is ConstantHashValue(98) on pages 4 and 6 and
                ' ConstantHashValue(199) on page 5.
                b99.SetPadding(ConstantHashValue(98), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(47)) = b99.FormatPlain(LookupText(2274416))
                GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
                GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(109))
                b99.BeginFold()
                GRP_No_Name_Val_All(ConstantHashValue(109)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), "", LookupText(2274355), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(0), ConstantHashValue(507), ConstantHashValue(12))
                b99.EndFold()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), GRP_No_Name_Val_All, b99)
                GRP_No_Name_Val_All(ConstantHashValue(11)) = b99.BuildLabelA()
                GRP_No_Name_Val_All(ConstantHashValue(340)) = b99.BuildLabelC()
                GRP_No_Name_Val_All(ConstantHashValue(298)) = b99.FormatDefault()
                GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
                GRP_No_Name_Val_All(ConstantHashValue(524)) = b99.TextHeadingC()
                ' The footers below use the same five texts as these titles, but they move the
                ' fourth title text to the front.
                GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(116)) = b99.MakeTitle(LookupText(2358572), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2339786), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(117)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(236)) = b99.MakeTitle(LookupText(2329649), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(46)) = b99.FormatPlain(LookupText(2266613))
                GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266585), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Each page that calls LayoutPanel passes its own first value:
                ' ConstantHashValue(4362), (4374), (4389), (4391) and (4393) for pages 0, 1, 4, 5
                ' and 6.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4389), GRP_No_Name_Val_All, b99, ConstantHashValue(85))
                b99.SetPadding(ConstantHashValue(218), ConstantHashValue(85))
                GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.TextHeadingE()
                b99.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(525)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(233)) = b99.MakeFooter(LookupText(2358572), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(238)) = b99.MakeFooter(LookupText(2339786), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(261)) = b99.MakeFooter(LookupText(2329649), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
                ' Pages 4, 5 and 6 share this margin pair after SavePage, ConstantHashValue(173)
                ' and ConstantHashValue(309).
                b99.SavePage()
                b99.SetMargins(ConstantHashValue(173), ConstantHashValue(309))
                GRP_No_Name_Val_All(ConstantHashValue(85)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2358840), LookupText(2300415))
                GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2358790), LookupText(2351603))
                GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322177), LookupText(2270613))
                GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322278), LookupText(2248885))
                b99.RestorePage()
                ' The middle argument of LayoutColumns is ConstantHashValue(338) on page 4 and
                ' ConstantHashValue(98) on pages 5 and 6.
                b99.LayoutColumns(ConstantHashValue(264), ConstantHashValue(338), ConstantHashValue(309))
                GRP_No_Name_Val_All(ConstantHashValue(57)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2358919), LookupText(2359021))
                GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2357232), LookupText(2350931))
                GRP_No_Name_Val_All(ConstantHashValue(60)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2349311), LookupText(2349284))
                GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2349334), LookupText(2349439))
                Return
            ' Page 5 has three check columns. The first has one row and the other two have two
            ' rows each.
            Case 5
                Title = LookupText(2248000)
                GRP_Cnt = ConstantHashValue(218)
                ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                ' The first visibility value is ConstantHashValue(728) here and
                ' ConstantHashValue(116) on page 4. Page 6 calls ShowPageAt with
                ' ConstantHashValue(2043) instead.
                b99.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellWithValue(ConstantHashValue(2), ConstantHashValue(4390), b99.ResolveCaption(LookupText(2349400), ""), ConstantHashValue(85))
                ' Page 5's boxes sit at (leftB, 161), (leftB + 203, 161), (leftB + 203, 68),
                ' (leftB + 728, 161) and (leftB + 728, 68), all as table values. Page 6 repeats
                ' this layout from leftC.
                leftB = ConstantHashValue(735)
                GRP_No_Name_Val_All(ConstantHashValue(9)) = b99.BuildCheckColumn(LookupText(2329876), leftB, ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(112)) = b99.BuildCheckColumn(LookupText(2351387), leftB + ConstantHashValue(203), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' This check box, LookupText(2374356), exists on pages 5 and 6 but not on page 4.
                GRP_No_Name_Val_All(ConstantHashValue(10)) = b99.BuildCheckColumn(LookupText(2374356), leftB + ConstantHashValue(203), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(113)) = b99.BuildCheckColumn(LookupText(2351466), leftB + ConstantHashValue(728), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(19)) = b99.BuildCheckColumn(LookupText(2351428), leftB + ConstantHashValue(728), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(149)) = b99.FormatPlain(LookupText(2251569))
                GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(1), ConstantHashValue(1869), ConstantHashValue(2105), "", ConstantHashValue(338))
                GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248760))
                GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2248831))
                GRP_No_Name_Val_All(ConstantHashValue(674)) = b99.FormatPlain(LookupText(2248821))
                GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
                GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(176))
                GRP_No_Name_Val_All(ConstantHashValue(767)) = b99.FormatPlain(LookupText(2270597))
                GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2351603), LookupText(2270664), ConstantHashValue(274), ConstantHashValue(3125))
                GRP_No_Name_Val_All(ConstantHashValue(251)) = b99.FormatPlain(LookupText(2351730))
                GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), LookupText(2372785), LookupText(2270592), ConstantHashValue(332), ConstantHashValue(2452))
                GRP_No_Name_Val_All(ConstantHashValue(768)) = b99.FormatPlain(LookupText(2372803))
                GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' FormatWithCount takes a text and ConstantHashValue(1562), the same count
                ' FormatQuoted receives on page 4. Pages 5 and 6 use it for three text slots each.
                GRP_No_Name_Val_All(ConstantHashValue(76)) = b99.FormatWithCount(LookupText(2372906), ConstantHashValue(1562))
                GRP_No_Name_Val_All(ConstantHashValue(4)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2352025), LookupText(2278265), ConstantHashValue(253), ConstantHashValue(2456))
                GRP_No_Name_Val_All(ConstantHashValue(420)) = b99.FormatWithCount(LookupText(2373041), ConstantHashValue(1562))
                ' Pages 5 and 6 both build slots ConstantHashValue(102) and ConstantHashValue(107)
                ' with range buttons of kind ConstantHashValue(203).
                GRP_No_Name_Val_All(ConstantHashValue(102)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2373174), LookupText(2310709), ConstantHashValue(253), ConstantHashValue(2482))
                GRP_No_Name_Val_All(ConstantHashValue(499)) = b99.FormatWithCount(LookupText(2373149), ConstantHashValue(1562))
                GRP_No_Name_Val_All(ConstantHashValue(107)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2373351), LookupText(2310709), ConstantHashValue(253), ConstantHashValue(2483))
                GRP_No_Name_Val_All(ConstantHashValue(816)) = b99.FormatPlain(LookupText(2373378))
                GRP_No_Name_Val_All(ConstantHashValue(105)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2358424), LookupText(2297311), ConstantHashValue(4241), ConstantHashValue(2479))
                ' Only pages 5 and 6 have this range button at slot ConstantHashValue(215).
                GRP_No_Name_Val_All(ConstantHashValue(215)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2373456), LookupText(2297311), ConstantHashValue(4241), ConstantHashValue(2478))
                b99.SetPadding(ConstantHashValue(199), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(249)) = b99.FormatPlain(LookupText(2274416))
                GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
                GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(109))
                b99.BeginFold()
                GRP_No_Name_Val_All(ConstantHashValue(109)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), "", LookupText(2274355), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(0), ConstantHashValue(507), ConstantHashValue(12))
                b99.EndFold()
                ' Only these three fields of metrics are set before the call. Any other field
                ' keeps the value it had when declared.
                metrics.Width = ConstantHashValue(203)
                metrics.RightMargin = ConstantHashValue(204)
                metrics.RowHeight = ConstantHashValue(821)
                ' Page 5 uses LayoutWithStyle with the metrics above, where pages 4 and 6 call
                ' LayoutDefault.
                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(0), metrics, GRP_No_Name_Val_All, b99)
                GRP_No_Name_Val_All(ConstantHashValue(11)) = b99.BuildLabelA()
                GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.BuildLabelC()
                GRP_No_Name_Val_All(ConstantHashValue(218)) = b99.FormatDefault()
                GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
                ' TextHeadingC goes to slot ConstantHashValue(1326) here, to
                ' ConstantHashValue(524) on page 4 and to ConstantHashValue(103) on page 6.
                GRP_No_Name_Val_All(ConstantHashValue(1326)) = b99.TextHeadingC()
                GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Page 6 keeps the title text LookupText(2373526) but uses LookupText(2358572)
                ' where page 5 uses LookupText(2349284).
                GRP_No_Name_Val_All(ConstantHashValue(116)) = b99.MakeTitle(LookupText(2349284), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2373526), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(117)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(236)) = b99.MakeTitle(LookupText(2329649), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(1358)) = b99.FormatPlain(LookupText(2266613))
                GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266585), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4391), GRP_No_Name_Val_All, b99, ConstantHashValue(85))
                b99.SetPadding(ConstantHashValue(218), ConstantHashValue(85))
                GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.TextHeadingE()
                ' The footer margins start with ConstantHashValue(199), the same value page 5's
                ' SetPadding used above.
                b99.SetMargins(ConstantHashValue(199), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(525)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(233)) = b99.MakeFooter(LookupText(2349284), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(238)) = b99.MakeFooter(LookupText(2373526), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(261)) = b99.MakeFooter(LookupText(2329649), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
                b99.SavePage()
                b99.SetMargins(ConstantHashValue(173), ConstantHashValue(309))
                ' Pages 5 and 6 build the same buttons before and after RestorePage, one for one.
                ' Page 6 adds one more, at slot ConstantHashValue(262).
                GRP_No_Name_Val_All(ConstantHashValue(85)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2371885), LookupText(2300415))
                GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2358790), LookupText(2351603))
                GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322177), LookupText(2270613))
                GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322278), LookupText(2248885))
                GRP_No_Name_Val_All(ConstantHashValue(57)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372022), LookupText(2359021))
                b99.RestorePage()
                b99.LayoutColumns(ConstantHashValue(264), ConstantHashValue(98), ConstantHashValue(309))
                GRP_No_Name_Val_All(ConstantHashValue(60)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2349311), LookupText(2349284))
                GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372035), LookupText(2372112))
                GRP_No_Name_Val_All(ConstantHashValue(59)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372339), LookupText(2372378))
                GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2349334), LookupText(2349439))
                GRP_No_Name_Val_All(ConstantHashValue(54)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372424), LookupText(2372483))
                Return
            ' Page 6 opens with ShowPageAt, passing -1, instead of SetPageVisibility. The rest of
            ' the build follows page 5 with different slots and texts.
            Case 6
                Title = LookupText(2248000)
                GRP_Cnt = ConstantHashValue(218)
                ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                ' ShowPageAt takes an extra -1 before the Boolean. This is its only call in the
                ' method.
                b99.ShowPageAt(ConstantHashValue(2043), ConstantHashValue(160), -1, ConstantHashValue(1) <> 0)
                GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellWithValue(ConstantHashValue(2), ConstantHashValue(4392), b99.ResolveCaption(LookupText(2362428), ""), ConstantHashValue(85))
                ' leftC gets the same table value as leftB, so page 6's check columns match page
                ' 5's exactly.
                leftC = ConstantHashValue(735)
                GRP_No_Name_Val_All(ConstantHashValue(9)) = b99.BuildCheckColumn(LookupText(2329876), leftC, ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(112)) = b99.BuildCheckColumn(LookupText(2351387), leftC + ConstantHashValue(203), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(10)) = b99.BuildCheckColumn(LookupText(2374356), leftC + ConstantHashValue(203), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(113)) = b99.BuildCheckColumn(LookupText(2351466), leftC + ConstantHashValue(728), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(19)) = b99.BuildCheckColumn(LookupText(2351428), leftC + ConstantHashValue(728), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                GRP_No_Name_Val_All(ConstantHashValue(248)) = b99.FormatPlain(LookupText(2251569))
                GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(1), ConstantHashValue(1869), ConstantHashValue(2105), "", ConstantHashValue(338))
                GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248760))
                GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2248831))
                GRP_No_Name_Val_All(ConstantHashValue(251)) = b99.FormatPlain(LookupText(2248821))
                GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
                GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(176))
                GRP_No_Name_Val_All(ConstantHashValue(214)) = b99.FormatPlain(LookupText(2270597))
                GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2351603), LookupText(2270664), ConstantHashValue(274), ConstantHashValue(3125))
                GRP_No_Name_Val_All(ConstantHashValue(279)) = b99.FormatPlain(LookupText(2351730))
                GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(92), Enums._RangeType), LookupText(2372785), LookupText(2270592), ConstantHashValue(332), ConstantHashValue(2452))
                GRP_No_Name_Val_All(ConstantHashValue(146)) = b99.FormatPlain(LookupText(2372803))
                GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildToolButtonBasic(CType(ConstantHashValue(12), Enums._ToolButton))
                ' Page 6 adds a range button at slot ConstantHashValue(20) between its first two
                ' FormatWithCount entries. Its slot ConstantHashValue(4) button ends with
                ' ConstantHashValue(2492).
                GRP_No_Name_Val_All(ConstantHashValue(114)) = b99.FormatWithCount(LookupText(2362786), ConstantHashValue(1562))
                GRP_No_Name_Val_All(ConstantHashValue(20)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2365887), LookupText(2278265), ConstantHashValue(253), ConstantHashValue(2486))
                GRP_No_Name_Val_All(ConstantHashValue(119)) = b99.FormatWithCount(LookupText(2365843), ConstantHashValue(1562))
                GRP_No_Name_Val_All(ConstantHashValue(4)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2352025), LookupText(2278265), ConstantHashValue(253), ConstantHashValue(2492))
                GRP_No_Name_Val_All(ConstantHashValue(102)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2373174), LookupText(2310709), ConstantHashValue(253), ConstantHashValue(2482))
                GRP_No_Name_Val_All(ConstantHashValue(499)) = b99.FormatWithCount(LookupText(2365898), ConstantHashValue(1562))
                GRP_No_Name_Val_All(ConstantHashValue(107)) = b99.BuildRangeButton(CType(ConstantHashValue(203), Enums._RangeType), LookupText(2373351), LookupText(2310709), ConstantHashValue(253), ConstantHashValue(2483))
                GRP_No_Name_Val_All(ConstantHashValue(258)) = b99.FormatPlain(LookupText(2373378))
                GRP_No_Name_Val_All(ConstantHashValue(105)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2358424), LookupText(2297311), ConstantHashValue(4241), ConstantHashValue(2479))
                GRP_No_Name_Val_All(ConstantHashValue(215)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2373456), LookupText(2297311), ConstantHashValue(4241), ConstantHashValue(2478))
                b99.SetPadding(ConstantHashValue(98), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(101)) = b99.FormatPlain(LookupText(2274416))
                GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
                GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(109))
                b99.BeginFold()
                GRP_No_Name_Val_All(ConstantHashValue(109)) = b99.BuildButtonSimple(CType(ConstantHashValue(7), Enums._ButtonType), "", LookupText(2274355), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(0), ConstantHashValue(507), ConstantHashValue(12))
                b99.EndFold()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), GRP_No_Name_Val_All, b99)
                GRP_No_Name_Val_All(ConstantHashValue(11)) = b99.BuildLabelA()
                GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.BuildLabelC()
                GRP_No_Name_Val_All(ConstantHashValue(218)) = b99.FormatDefault()
                GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
                GRP_No_Name_Val_All(ConstantHashValue(103)) = b99.TextHeadingC()
                GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(116)) = b99.MakeTitle(LookupText(2358572), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2373526), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(117)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(236)) = b99.MakeTitle(LookupText(2329649), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(170)) = b99.FormatPlain(LookupText(2266613))
                GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266585), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(4393), GRP_No_Name_Val_All, b99, ConstantHashValue(85))
                b99.SetPadding(ConstantHashValue(218), ConstantHashValue(85))
                GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.TextHeadingE()
                b99.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(525)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(233)) = b99.MakeFooter(LookupText(2358572), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(238)) = b99.MakeFooter(LookupText(2373526), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(261)) = b99.MakeFooter(LookupText(2329649), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
                b99.SavePage()
                b99.SetMargins(ConstantHashValue(173), ConstantHashValue(309))
                GRP_No_Name_Val_All(ConstantHashValue(85)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2371885), LookupText(2300415))
                GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2358790), LookupText(2351603))
                GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322177), LookupText(2270613))
                GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322278), LookupText(2248885))
                GRP_No_Name_Val_All(ConstantHashValue(57)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372022), LookupText(2359021))
                ' Only page 6 has this button. It comes after the other margin-set buttons and
                ' before RestorePage.
                GRP_No_Name_Val_All(ConstantHashValue(262)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2385394), LookupText(2383901))
                b99.RestorePage()
                b99.LayoutColumns(ConstantHashValue(264), ConstantHashValue(98), ConstantHashValue(309))
                GRP_No_Name_Val_All(ConstantHashValue(60)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2349311), LookupText(2349284))
                GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372035), LookupText(2372112))
                GRP_No_Name_Val_All(ConstantHashValue(59)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372339), LookupText(2372378))
                GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2349334), LookupText(2349439))
                GRP_No_Name_Val_All(ConstantHashValue(54)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2372424), LookupText(2372483))
                Return
            ' Page 7 builds nothing. Title, GRP_Cnt and the array keep the values passed in.
            Case 7
                GoTo Finish
            ' Page 8 goes straight to BuildSelectionPage. The title and array are set there.
            Case 8
                ' On this path tecrenum equals ConstantHashValue(1218) plus 8. The selection
                ' page's three tecrenum tests decide which optional entries page 8 gets.
                GoTo BuildSelectionPage
            ' Page 9 builds most of the controls of BuildSelectionPage through a state machine.
            ' Texts and arguments differ in places, so a change to one does not reach the other.
            Case 9
                Title = LookupText(2248000)
                GoTo Case9Start
Case9Dispatch:
                ' An unmatched state falls to Case9Start and restarts page 9 from its first step.
                state2 = state2 Xor ConstantHashValue(50)
                ' Results from 177 to 198 name a step. Page 9 has no Return step of its own and
                ' leaves only through case 198.
                Select Case state2
                    Case 177
                        ' These four range buttons repeat the selection page's slots
                        ' ConstantHashValue(14), (17), (519) and (71), with the same arguments.
                        GRP_No_Name_Val_All(ConstantHashValue(14)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2300186), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(671))
                        GRP_No_Name_Val_All(ConstantHashValue(17)) = b99.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), LookupText(2309536), LookupText(2297374), ConstantHashValue(645), ConstantHashValue(646))
                        GRP_No_Name_Val_All(ConstantHashValue(519)) = b99.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2322200), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(672))
                        GRP_No_Name_Val_All(ConstantHashValue(71)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2297226), LookupText(2297311), ConstantHashValue(649), ConstantHashValue(650))
                        ' item1 is set in cases 177, 182 and 186. The joins in cases 192, 193 and
                        ' 196 read whichever value came last.
                        item1 = LookupText(2297569)
                        state2 = 108
                        GoTo Case9Dispatch
                    Case 178
                        GRP_No_Name_Val_All(ConstantHashValue(282)) = b99.FormatPlain(LookupText(2277199))
                        ' This typed button matches the selection page's slot ConstantHashValue(9)
                        ' button except for two arguments. Its fifth is ConstantHashValue(1185)
                        ' where the selection page has ConstantHashValue(1236), and its sixth text
                        ' differs.
                        GRP_No_Name_Val_All(ConstantHashValue(9)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2375779), ConstantHashValue(0), ConstantHashValue(461), ConstantHashValue(1185), LookupText(2392364), ConstantHashValue(338))
                        ' Page 9 writes this FormatRaw text to slot ConstantHashValue(300). The
                        ' selection page puts the same text in ConstantHashValue(268).
                        GRP_No_Name_Val_All(ConstantHashValue(300)) = b99.FormatRaw(LookupText(2380352))
                        GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2380467), LookupText(2274355), ConstantHashValue(463), ConstantHashValue(4247))
                        ' This is the only fold on page 9 that is opened in one step and closed in
                        ' another, by the EndFold in case 185. Page 9's other three folds close in
                        ' the step that opens them.
                        b99.BeginFold()
                        state2 = 21
                        GoTo Case9Dispatch
                    Case 179
                        b99.BeginFold()
                        GRP_No_Name_Val_All(ConstantHashValue(264)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2402454), LookupText(2402380), ConstantHashValue(338))
                        b99.EndFold()
                        GRP_No_Name_Val_All(ConstantHashValue(297)) = b99.FormatRaw(LookupText(2392534))
                        ' The tool button kind, ConstantHashValue(8), is the same one page 0 and
                        ' the selection page build.
                        GRP_No_Name_Val_All(ConstantHashValue(329)) = b99.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
                        state2 = 18
                        GoTo Case9Dispatch
                    Case 180
                        GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
                        b99.SavePage()
                        ' Page 9 uses ConstantHashValue(89) as the first margin value after
                        ' SavePage. The selection page uses ConstantHashValue(141) for the same
                        ' block.
                        b99.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                        GRP_No_Name_Val_All(ConstantHashValue(194)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300360), LookupText(2266850))
                        GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300489), LookupText(2301328))
                        state2 = 111
                        GoTo Case9Dispatch
                    Case 181
                        GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(1), ConstantHashValue(1869), ConstantHashValue(1850), "", ConstantHashValue(338))
                        ' Page 9 writes these two texts to slots ConstantHashValue(395) and
                        ' ConstantHashValue(268). The selection page puts them in
                        ' ConstantHashValue(287) and ConstantHashValue(296).
                        GRP_No_Name_Val_All(ConstantHashValue(395)) = b99.FormatPlain(LookupText(2248831))
                        GRP_No_Name_Val_All(ConstantHashValue(268)) = b99.FormatPlain(LookupText(2248760))
                        GRP_No_Name_Val_All(ConstantHashValue(272)) = b99.FormatPlain(LookupText(2248821))
                        GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
                        state2 = 26
                        GoTo Case9Dispatch
                    Case 182
                        GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(176))
                        GRP_No_Name_Val_All(ConstantHashValue(273)) = b99.FormatPlain(LookupText(2270597))
                        item1 = LookupText(2309781)
                        item2 = LookupText(2300871)
                        item3 = LookupText(2298926)
                        state2 = 104
                        GoTo Case9Dispatch
                    Case 183
                        ' LayoutGridB and the SetPageVisibility call after it run together in one
                        ' step, in the same order the selection page uses.
                        PanelLayoutHelper.LayoutGridB(ConstantHashValue(4254), GRP_No_Name_Val_All, b99, ConstantHashValue(85), ConstantHashValue(1))
                        b99.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                        GRP_No_Name_Val_All(ConstantHashValue(278)) = b99.TextHeadingE()
                        b99.SetMargins(ConstantHashValue(37), ConstantHashValue(206))
                        GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        state2 = 20
                        GoTo Case9Dispatch
                    Case 184
                        GRP_No_Name_Val_All(ConstantHashValue(42)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        ' Where this page's footer at slot ConstantHashValue(301) uses
                        ' LookupText(2392975), the selection page uses LookupText(2394914).
                        GRP_No_Name_Val_All(ConstantHashValue(43)) = b99.MakeFooter(LookupText(2401942), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(301)) = b99.MakeFooter(LookupText(2392975), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(474)) = b99.MakeFooter(LookupText(2307303), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(657)) = b99.MakeFooter(LookupText(2297452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        state2 = 24
                        GoTo Case9Dispatch
                    Case 185
                        ' This slot ConstantHashValue(654) button ends with ConstantHashValue(420)
                        ' here and with ConstantHashValue(338) on the selection page.
                        GRP_No_Name_Val_All(ConstantHashValue(654)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2380433), LookupText(2380467), ConstantHashValue(420))
                        b99.EndFold()
                        GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2380536), LookupText(2380541), ConstantHashValue(465), ConstantHashValue(4248))
                        GRP_No_Name_Val_All(ConstantHashValue(294)) = b99.FormatRaw(LookupText(2380520))
                        GRP_No_Name_Val_All(ConstantHashValue(15)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2402380), LookupText(2274355), ConstantHashValue(467), ConstantHashValue(4249))
                        state2 = 31
                        GoTo Case9Dispatch
                    Case 186
                        ' ReDim without Preserve clears the array. This step must run before every
                        ' step that writes a slot.
                        GRP_Cnt = ConstantHashValue(448)
                        ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
                        b99.SetPageVisibility(ConstantHashValue(116), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                        item1 = LookupText(2399297)
                        item5 = LookupText(2399895)
                        ' The next state is a ConstantHashValue result, not a literal. Its value,
                        ' XOR-ed with the key, must match one of the cases here.
                        state2 = ConstantHashValue(1000)
                        GoTo Case9Dispatch
                    Case 187
                        ' On page 9, LayoutColumns runs in a step of its own, and RestorePage is
                        ' in case 195. The state chain therefore decides which of the two comes
                        ' first.
                        b99.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
                        GRP_No_Name_Val_All(ConstantHashValue(60)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322278), LookupText(2248885))
                        GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2410232), LookupText(2410305))
                        GRP_No_Name_Val_All(ConstantHashValue(59)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2410410), LookupText(2408757))
                        GRP_No_Name_Val_All(ConstantHashValue(116)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2393990), LookupText(2402380))
                        state2 = 106
                        GoTo Case9Dispatch
                    Case 188
                        GRP_No_Name_Val_All(ConstantHashValue(11)) = b99.BuildLabelA()
                        GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.BuildLabelC()
                        GRP_No_Name_Val_All(ConstantHashValue(471)) = b99.FormatDefault()
                        GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
                        GRP_No_Name_Val_All(ConstantHashValue(136)) = b99.TextHeadingC()
                        state2 = 17
                        GoTo Case9Dispatch
                    Case 189
                        b99.SetMargins(ConstantHashValue(309), ConstantHashValue(206))
                        ' The title margins start with ConstantHashValue(309) here and with
                        ' ConstantHashValue(37) on the selection page.
                        GRP_No_Name_Val_All(ConstantHashValue(448)) = b99.MakeTitle(LookupText(2297421), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(180)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2401942), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        state2 = 110
                        GoTo Case9Dispatch
                    Case 190
                        ' Slots ConstantHashValue(7) and ConstantHashValue(16) get range buttons
                        ' of kind ConstantHashValue(19). The selection page has only the slot
                        ' ConstantHashValue(7) one, with LookupText(2401609) as its text.
                        GRP_No_Name_Val_All(ConstantHashValue(7)) = b99.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), LookupText(2410305), LookupText(2274355), ConstantHashValue(465), ConstantHashValue(4252))
                        GRP_No_Name_Val_All(ConstantHashValue(16)) = b99.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), LookupText(2408757), LookupText(2274355), ConstantHashValue(465), ConstantHashValue(4253))
                        b99.SetPadding(ConstantHashValue(245), ConstantHashValue(206))
                        GRP_No_Name_Val_All(ConstantHashValue(304)) = b99.FormatPlain(LookupText(2274416))
                        GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
                        state2 = 105
                        GoTo Case9Dispatch
                    Case 191
                        ' This button text appends joined. It relies on the step that composes
                        ' joined running before this one.
                        GRP_No_Name_Val_All(ConstantHashValue(152)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2377595), LookupText(2301282) & joined, ConstantHashValue(264))
                        GRP_No_Name_Val_All(ConstantHashValue(398)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2301328), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(670))
                        GRP_No_Name_Val_All(ConstantHashValue(520)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2300186), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(671))
                        GRP_No_Name_Val_All(ConstantHashValue(521)) = b99.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), LookupText(2309536), LookupText(2297374), ConstantHashValue(645), ConstantHashValue(651))
                        GRP_No_Name_Val_All(ConstantHashValue(522)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2297226), LookupText(2297311), ConstantHashValue(649), ConstantHashValue(652))
                        state2 = 30
                        GoTo Case9Dispatch
                    Case 192
                        item2 = LookupText(2377353)
                        item3 = LookupText(2297541)
                        item4 = LookupText(2295900)
                        item5 = LookupText(2296053)
                        ' This five-item join is sized by ConstantHashValue(25), as is the
                        ' selection page's range join. item1 is read from the step that set it
                        ' last.
                        Dim parts(ConstantHashValue(25) - 1) As String
                        parts(ConstantHashValue(0)) = item1
                        parts(ConstantHashValue(1)) = LookupText(2294634)
                        parts(ConstantHashValue(2)) = item2
                        parts(ConstantHashValue(12)) = LookupText(2294634)
                        parts(ConstantHashValue(7)) = item3
                        parts(ConstantHashValue(15)) = LookupText(2294634)
                        parts(ConstantHashValue(8)) = item4
                        parts(ConstantHashValue(6)) = LookupText(2294634)
                        parts(ConstantHashValue(24)) = item5
                        joined = String.Concat(parts)
                        state2 = 19
                        GoTo Case9Dispatch
                    Case 193
                        item6 = LookupText(2437715)
                        item7 = LookupText(2437813)
                        ' This step composes the caption for slot ConstantHashValue(1) from item6,
                        ' item7, item1 and item5. Page 9's opening cell therefore depends on the
                        ' values item1 and item5 hold at this point.
                        Dim parts(ConstantHashValue(6) - 1) As String
                        parts(ConstantHashValue(0)) = item6
                        parts(ConstantHashValue(1)) = LookupText(2294634)
                        parts(ConstantHashValue(2)) = item7
                        parts(ConstantHashValue(12)) = LookupText(2294634)
                        parts(ConstantHashValue(7)) = item1
                        parts(ConstantHashValue(15)) = LookupText(2294634)
                        parts(ConstantHashValue(8)) = item5
                        joined = String.Concat(parts)
                        GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4245), ConstantHashValue(4246), b99.ResolveCaption(joined, ""), ConstantHashValue(265))
                        GRP_No_Name_Val_All(ConstantHashValue(295)) = b99.FormatPlain(LookupText(2310009))
                        state2 = 25
                        GoTo Case9Dispatch
                    Case 194
                        GRP_No_Name_Val_All(ConstantHashValue(274)) = b99.MakeTitle(LookupText(2392975), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(472)) = b99.MakeTitle(LookupText(2307303), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(72)) = b99.MakeTitle(LookupText(2300801), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                        GRP_No_Name_Val_All(ConstantHashValue(307)) = b99.FormatPlain(LookupText(2266613))
                        GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266595), LookupText(2266585), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                        state2 = 27
                        GoTo Case9Dispatch
                    Case 195
                        GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2303037), LookupText(2300186))
                        GRP_No_Name_Val_All(ConstantHashValue(563)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2309434), LookupText(2309536))
                        GRP_No_Name_Val_All(ConstantHashValue(658)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2309529), LookupText(2309511))
                        GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322177), LookupText(2270613))
                        ' This is page 9's only RestorePage, paired with its only SavePage, in
                        ' case 180.
                        b99.RestorePage()
                        state2 = 23
                        GoTo Case9Dispatch
                    Case 196
                        item4 = LookupText(2321973)
                        Dim parts(ConstantHashValue(6) - 1) As String
                        parts(ConstantHashValue(0)) = item1
                        parts(ConstantHashValue(1)) = LookupText(2294634)
                        parts(ConstantHashValue(2)) = item2
                        parts(ConstantHashValue(12)) = LookupText(2294634)
                        parts(ConstantHashValue(7)) = item3
                        parts(ConstantHashValue(15)) = LookupText(2294634)
                        parts(ConstantHashValue(8)) = item4
                        joined = String.Concat(parts)
                        GRP_No_Name_Val_All(ConstantHashValue(518)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2322011), LookupText(2301282) & joined, ConstantHashValue(264))
                        GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2322084), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(641))
                        GRP_No_Name_Val_All(ConstantHashValue(13)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2301328), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(670))
                        state2 = 29
                        GoTo Case9Dispatch
                    Case 197
                        GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(28))
                        b99.BeginFold()
                        GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildDefaultButton()
                        b99.EndFold()
                        PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), GRP_No_Name_Val_All, b99)
                        state2 = 16
                        GoTo Case9Dispatch
                    Case 198
                        b99.BeginFold()
                        GRP_No_Name_Val_All(ConstantHashValue(57)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2392099), LookupText(2380467))
                        b99.EndFold()
                        ' The last step of page 9 jumps out of the Select. FinishCase9 still adds
                        ' one more button before the method ends.
                        GoTo FinishCase9
                End Select
Case9Start:
                state2 = ConstantHashValue(120)
                GoTo Case9Dispatch
        End Select
        ' This point is reached only when no case matched. Only the selector value
        ' ConstantHashValue(3304) goes on to the selection page; every other one returns with the
        ' parameters untouched.
        If selector <> ConstantHashValue(3304) Then
            Return
        End If
' Shared by page 8 and the selector value ConstantHashValue(3304). The branches on tecrenum below
' tell the two apart.
BuildSelectionPage:
        ' tecrenum is never changed in this method, so the tests below see the value the caller
        ' passed.
        Title = LookupText(2248000)
        GRP_Cnt = ConstantHashValue(448)
        ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
        b99.SetPageVisibility(ConstantHashValue(116), ConstantHashValue(160), ConstantHashValue(1) <> 0)
        ' item2 and item3 are not set here. The caption join reads only item5, item6, item1 and
        ' item4.
        item1 = LookupText(2379182)
        item4 = LookupText(2377791)
        item5 = LookupText(2377872)
        item6 = LookupText(2377954)
        Dim captionParts(ConstantHashValue(6) - 1) As String
        captionParts(ConstantHashValue(0)) = item5
        captionParts(ConstantHashValue(1)) = LookupText(2294634)
        captionParts(ConstantHashValue(2)) = item6
        captionParts(ConstantHashValue(12)) = LookupText(2294634)
        captionParts(ConstantHashValue(7)) = item1
        captionParts(ConstantHashValue(15)) = LookupText(2294634)
        captionParts(ConstantHashValue(8)) = item4
        ' The caption lists item5, item6, item1 and item4 in that slot order, each followed by the
        ' separator text.
        joined = String.Concat(captionParts)
        ' The arguments to FormatCellRange here are the same table values page 9 uses in case 193.
        GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellRange(ConstantHashValue(1), ConstantHashValue(4245), ConstantHashValue(4246), b99.ResolveCaption(joined, ""), ConstantHashValue(265))
        ' The slot ConstantHashValue(295) entry is only written for these two tecrenum values. For
        ' any other value reaching here it stays Nothing after the ReDim.
        If tecrenum = ConstantHashValue(3050) Then
            GRP_No_Name_Val_All(ConstantHashValue(295)) = b99.FormatPlain(LookupText(2310009))
        ElseIf tecrenum = ConstantHashValue(3304) Then
            GRP_No_Name_Val_All(ConstantHashValue(295)) = b99.FormatPlain(LookupText(2251569))
        End If
        GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(1), ConstantHashValue(1869), ConstantHashValue(1850), "", ConstantHashValue(338))
        ' This button is only present for the ConstantHashValue(3304) selector.
        If tecrenum = ConstantHashValue(3304) Then
            GRP_No_Name_Val_All(ConstantHashValue(4)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2378014), LookupText(2378283), ConstantHashValue(85))
        End If
        GRP_No_Name_Val_All(ConstantHashValue(287)) = b99.FormatPlain(LookupText(2248831))
        GRP_No_Name_Val_All(ConstantHashValue(296)) = b99.FormatPlain(LookupText(2248760))
        GRP_No_Name_Val_All(ConstantHashValue(272)) = b99.FormatPlain(LookupText(2248821))
        GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
        GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(176))
        GRP_No_Name_Val_All(ConstantHashValue(273)) = b99.FormatPlain(LookupText(2270597))
        ' The item variables are reused for a second list. The caption above has already been
        ' composed, so overwriting them does not change it.
        item1 = LookupText(2309781)
        item2 = LookupText(2300871)
        item3 = LookupText(2298926)
        item4 = LookupText(2321973)
        Dim filterParts(ConstantHashValue(6) - 1) As String
        filterParts(ConstantHashValue(0)) = item1
        filterParts(ConstantHashValue(1)) = LookupText(2294634)
        filterParts(ConstantHashValue(2)) = item2
        filterParts(ConstantHashValue(12)) = LookupText(2294634)
        filterParts(ConstantHashValue(7)) = item3
        filterParts(ConstantHashValue(15)) = LookupText(2294634)
        filterParts(ConstantHashValue(8)) = item4
        joined = String.Concat(filterParts)
        ' The filter text follows the shared prefix LookupText(2301282), as in page 2's case 201
        ' and page 9's case 196.
        GRP_No_Name_Val_All(ConstantHashValue(518)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2322011), LookupText(2301282) & joined, ConstantHashValue(264))
        GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2322084), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(641))
        GRP_No_Name_Val_All(ConstantHashValue(13)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2301328), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(670))
        GRP_No_Name_Val_All(ConstantHashValue(14)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2300186), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(671))
        GRP_No_Name_Val_All(ConstantHashValue(17)) = b99.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), LookupText(2309536), LookupText(2297374), ConstantHashValue(645), ConstantHashValue(646))
        GRP_No_Name_Val_All(ConstantHashValue(519)) = b99.BuildRangeButton(CType(ConstantHashValue(88), Enums._RangeType), LookupText(2322200), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(672))
        GRP_No_Name_Val_All(ConstantHashValue(71)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2297226), LookupText(2297311), ConstantHashValue(649), ConstantHashValue(650))
        ' The items are replaced again for the range list. It joins five items, where the filter
        ' list above joins four.
        item1 = LookupText(2297569)
        item2 = LookupText(2377353)
        item3 = LookupText(2297541)
        item4 = LookupText(2295900)
        item5 = LookupText(2296053)
        ' rangeParts is sized by ConstantHashValue(25), the same as page 9's matching join in case
        ' 192.
        Dim rangeParts(ConstantHashValue(25) - 1) As String
        rangeParts(ConstantHashValue(0)) = item1
        rangeParts(ConstantHashValue(1)) = LookupText(2294634)
        rangeParts(ConstantHashValue(2)) = item2
        rangeParts(ConstantHashValue(12)) = LookupText(2294634)
        rangeParts(ConstantHashValue(7)) = item3
        rangeParts(ConstantHashValue(15)) = LookupText(2294634)
        rangeParts(ConstantHashValue(8)) = item4
        rangeParts(ConstantHashValue(6)) = LookupText(2294634)
        rangeParts(ConstantHashValue(24)) = item5
        joined = String.Concat(rangeParts)
        GRP_No_Name_Val_All(ConstantHashValue(152)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2377595), LookupText(2301282) & joined, ConstantHashValue(264))
        GRP_No_Name_Val_All(ConstantHashValue(398)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2301328), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(670))
        GRP_No_Name_Val_All(ConstantHashValue(520)) = b99.BuildRangeButton(CType(ConstantHashValue(458), Enums._RangeType), LookupText(2300186), LookupText(2301411), ConstantHashValue(330), ConstantHashValue(671))
        GRP_No_Name_Val_All(ConstantHashValue(521)) = b99.BuildRangeButton(CType(ConstantHashValue(644), Enums._RangeType), LookupText(2309536), LookupText(2297374), ConstantHashValue(645), ConstantHashValue(651))
        GRP_No_Name_Val_All(ConstantHashValue(522)) = b99.BuildRangeButton(CType(ConstantHashValue(648), Enums._RangeType), LookupText(2297226), LookupText(2297311), ConstantHashValue(649), ConstantHashValue(652))
        GRP_No_Name_Val_All(ConstantHashValue(282)) = b99.FormatPlain(LookupText(2277199))
        GRP_No_Name_Val_All(ConstantHashValue(9)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2375779), ConstantHashValue(0), ConstantHashValue(461), ConstantHashValue(1236), LookupText(2380289), ConstantHashValue(338))
        GRP_No_Name_Val_All(ConstantHashValue(268)) = b99.FormatRaw(LookupText(2380352))
        GRP_No_Name_Val_All(ConstantHashValue(2)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2380467), LookupText(2274355), ConstantHashValue(463), ConstantHashValue(4247))
        ' The selection page makes four BeginFold and four EndFold calls, and each pair encloses a
        ' single button.
        b99.BeginFold()
        GRP_No_Name_Val_All(ConstantHashValue(654)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2380433), LookupText(2380467), ConstantHashValue(338))
        b99.EndFold()
        GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2380536), LookupText(2380541), ConstantHashValue(465), ConstantHashValue(4248))
        GRP_No_Name_Val_All(ConstantHashValue(294)) = b99.FormatRaw(LookupText(2380520))
        GRP_No_Name_Val_All(ConstantHashValue(15)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2402380), LookupText(2274355), ConstantHashValue(467), ConstantHashValue(4249))
        b99.BeginFold()
        GRP_No_Name_Val_All(ConstantHashValue(264)) = b99.BuildFullButtonSize(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2402454), LookupText(2402380), ConstantHashValue(338))
        b99.EndFold()
        ' This FormatRaw text, LookupText(2275741), is the one page 0 writes to slot
        ' ConstantHashValue(299). Page 9 uses LookupText(2392534) at this slot.
        GRP_No_Name_Val_All(ConstantHashValue(297)) = b99.FormatRaw(LookupText(2275741))
        GRP_No_Name_Val_All(ConstantHashValue(329)) = b99.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
        GRP_No_Name_Val_All(ConstantHashValue(7)) = b99.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), LookupText(2401609), LookupText(2274355), ConstantHashValue(465), ConstantHashValue(4250))
        ' This page uses ConstantHashValue(245) as its padding, as page 9 does in case 190.
        b99.SetPadding(ConstantHashValue(245), ConstantHashValue(206))
        GRP_No_Name_Val_All(ConstantHashValue(304)) = b99.FormatPlain(LookupText(2274416))
        GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
        GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(28))
        b99.BeginFold()
        GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildDefaultButton()
        b99.EndFold()
        PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), GRP_No_Name_Val_All, b99)
        GRP_No_Name_Val_All(ConstantHashValue(11)) = b99.BuildLabelA()
        GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.BuildLabelC()
        GRP_No_Name_Val_All(ConstantHashValue(471)) = b99.FormatDefault()
        GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
        GRP_No_Name_Val_All(ConstantHashValue(136)) = b99.TextHeadingC()
        ' The title margins and the footer margins after LayoutGridB are both set to
        ' ConstantHashValue(37) and ConstantHashValue(206).
        b99.SetMargins(ConstantHashValue(37), ConstantHashValue(206))
        GRP_No_Name_Val_All(ConstantHashValue(448)) = b99.MakeTitle(LookupText(2297421), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(180)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2401942), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        ' The selection page uses LookupText(2394914) where page 9 uses LookupText(2392975). The
        ' footer at slot ConstantHashValue(301) repeats this text.
        GRP_No_Name_Val_All(ConstantHashValue(274)) = b99.MakeTitle(LookupText(2394914), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(472)) = b99.MakeTitle(LookupText(2307303), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(72)) = b99.MakeTitle(LookupText(2297452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(307)) = b99.FormatPlain(LookupText(2266613))
        GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildSpacedButtonSimple(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266585), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
        PanelLayoutHelper.LayoutGridB(ConstantHashValue(4251), GRP_No_Name_Val_All, b99, ConstantHashValue(85), ConstantHashValue(1))
        b99.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
        GRP_No_Name_Val_All(ConstantHashValue(278)) = b99.TextHeadingE()
        b99.SetMargins(ConstantHashValue(37), ConstantHashValue(206))
        GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(42)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(43)) = b99.MakeFooter(LookupText(2401942), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(301)) = b99.MakeFooter(LookupText(2394914), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(474)) = b99.MakeFooter(LookupText(2307303), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(657)) = b99.MakeFooter(LookupText(2297452), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2393286))
        b99.SavePage()
        b99.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
        ' This button is added only for the ConstantHashValue(3304) selector. On other paths its
        ' slot stays Nothing.
        If tecrenum = ConstantHashValue(3304) Then
            GRP_No_Name_Val_All(ConstantHashValue(85)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2393356), LookupText(2300415))
        End If
        GRP_No_Name_Val_All(ConstantHashValue(194)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300360), LookupText(2266850))
        GRP_No_Name_Val_All(ConstantHashValue(55)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2300489), LookupText(2301328))
        GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2303037), LookupText(2300186))
        GRP_No_Name_Val_All(ConstantHashValue(563)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2309434), LookupText(2309536))
        GRP_No_Name_Val_All(ConstantHashValue(658)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2309529), LookupText(2309511))
        ' The buttons from here to the end are built after RestorePage and LayoutColumns. The
        ' buttons before it are built with the margins set after SavePage.
        b99.RestorePage()
        ' These three values are the same ones page 9 passes to LayoutColumns. Page 2 passes
        ' ConstantHashValue(264) as the first.
        b99.LayoutColumns(ConstantHashValue(136), ConstantHashValue(206), ConstantHashValue(309))
        GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322177), LookupText(2270613))
        GRP_No_Name_Val_All(ConstantHashValue(60)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2322278), LookupText(2248885))
        ' On page 9 this slot ConstantHashValue(58) button uses LookupText(2410232) and
        ' LookupText(2410305). Here it uses LookupText(2394047) and LookupText(2401609).
        GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2394047), LookupText(2401609))
        GRP_No_Name_Val_All(ConstantHashValue(116)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2393990), LookupText(2402380))
        b99.BeginFold()
        GRP_No_Name_Val_All(ConstantHashValue(57)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2392099), LookupText(2380467))
        b99.EndFold()
        ' This last button, at slot ConstantHashValue(56), is the same one page 9 adds at
        ' FinishCase9.
        GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2392078), LookupText(2380536))
        ' The selection page ends here and never falls into BuildInfoPage below it.
        Return
' Full build for page 0. Page 1 is built separately with the same start.
BuildInfoPage:
        ' Page 0 uses the same array size as page 1, ConstantHashValue(299).
        GRP_Cnt = ConstantHashValue(299)
        ReDim GRP_No_Name_Val_All(GRP_Cnt + ConstantHashValue(1) - 1)
        ' Page 0's first visibility value is ConstantHashValue(158). Page 1 passes
        ' ConstantHashValue(843).
        b99.SetPageVisibility(ConstantHashValue(158), ConstantHashValue(160), ConstantHashValue(1) <> 0)
        ' Page 0 passes ConstantHashValue(1) and ConstantHashValue(4358) where page 1 passes
        ' ConstantHashValue(12) and ConstantHashValue(4373). The caption text is the same.
        GRP_No_Name_Val_All(ConstantHashValue(1)) = b99.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(4358), b99.ResolveCaption(LookupText(2248142), ""), ConstantHashValue(306))
        GRP_No_Name_Val_All(ConstantHashValue(295)) = b99.FormatPlain(LookupText(2251569))
        ' The third argument differs from the same button on page 1. It is the main difference
        ' between the two opening blocks.
        GRP_No_Name_Val_All(ConstantHashValue(8)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251574), ConstantHashValue(12), ConstantHashValue(3378), ConstantHashValue(4359), "", ConstantHashValue(1218))
        GRP_No_Name_Val_All(ConstantHashValue(12)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2251544), ConstantHashValue(0), ConstantHashValue(4069), ConstantHashValue(2834), "", ConstantHashValue(149))
        GRP_No_Name_Val_All(ConstantHashValue(23)) = b99.FormatPlain(LookupText(2248760))
        GRP_No_Name_Val_All(ConstantHashValue(21)) = b99.FormatPlain(LookupText(2248831))
        GRP_No_Name_Val_All(ConstantHashValue(272)) = b99.FormatPlain(LookupText(2248821))
        GRP_No_Name_Val_All(ConstantHashValue(25)) = b99.BuildRangeButton(CType(ConstantHashValue(3), Enums._RangeType), LookupText(2248885), LookupText(2270654), ConstantHashValue(174), ConstantHashValue(175))
        GRP_No_Name_Val_All(ConstantHashValue(24)) = b99.BuildRangeButton(CType(ConstantHashValue(4), Enums._RangeType), LookupText(2270613), LookupText(2270592), ConstantHashValue(43), ConstantHashValue(1192))
        GRP_No_Name_Val_All(ConstantHashValue(273)) = b99.FormatPlain(LookupText(2270597))
        GRP_No_Name_Val_All(ConstantHashValue(6)) = b99.BuildRangeButton(CType(ConstantHashValue(120), Enums._RangeType), LookupText(2270689), LookupText(2270664), ConstantHashValue(274), ConstantHashValue(4360))
        GRP_No_Name_Val_All(ConstantHashValue(282)) = b99.FormatPlain(LookupText(2277199))
        GRP_No_Name_Val_All(ConstantHashValue(298)) = b99.FormatRaw(LookupText(2277336))
        GRP_No_Name_Val_All(ConstantHashValue(7)) = b99.BuildRangeButton(CType(ConstantHashValue(1), Enums._RangeType), LookupText(2275769), LookupText(2275749), ConstantHashValue(236), ConstantHashValue(2827))
        GRP_No_Name_Val_All(ConstantHashValue(299)) = b99.FormatRaw(LookupText(2275741))
        GRP_No_Name_Val_All(ConstantHashValue(4)) = b99.BuildToolButtonBasic(CType(ConstantHashValue(8), Enums._ToolButton))
        ' This typed button's sixth argument is a caption passed through ResolveCaption. The other
        ' typed buttons on this page get empty text there.
        GRP_No_Name_Val_All(ConstantHashValue(248)) = b99.BuildTypedButtonHeight(CType(ConstantHashValue(1), Enums._ButtonType), LookupText(2275712), ConstantHashValue(0), ConstantHashValue(4361), ConstantHashValue(2831), b99.ResolveCaption(LookupText(2275809), ""), ConstantHashValue(398))
        GRP_No_Name_Val_All(ConstantHashValue(15)) = b99.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), LookupText(2276339), LookupText(2276313), ConstantHashValue(3344), ConstantHashValue(2835))
        GRP_No_Name_Val_All(ConstantHashValue(251)) = b99.BuildRangeButton(CType(ConstantHashValue(19), Enums._RangeType), LookupText(2276319), LookupText(2274355), ConstantHashValue(805), ConstantHashValue(2830))
        GRP_No_Name_Val_All(ConstantHashValue(214)) = b99.BuildRangeButton(CType(ConstantHashValue(111), Enums._RangeType), LookupText(2274338), LookupText(2274304), ConstantHashValue(2902), ConstantHashValue(2828))
        ' Page 0 pads with ConstantHashValue(353) before the label block. Page 1 uses
        ' ConstantHashValue(141).
        b99.SetPadding(ConstantHashValue(353), ConstantHashValue(206))
        GRP_No_Name_Val_All(ConstantHashValue(304)) = b99.FormatPlain(LookupText(2274416))
        GRP_No_Name_Val_All(ConstantHashValue(3)) = b99.BuildLabelTextBasic(LookupText(2274377), ConstantHashValue(1), ConstantHashValue(207))
        GRP_No_Name_Val_All(ConstantHashValue(30)) = b99.BuildLabelForIndex(ConstantHashValue(109))
        b99.BeginFold()
        GRP_No_Name_Val_All(ConstantHashValue(109)) = b99.BuildDefaultButton()
        b99.EndFold()
        PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), GRP_No_Name_Val_All, b99)
        ' Label A goes to slot ConstantHashValue(117) here and to ConstantHashValue(236) on page
        ' 1.
        GRP_No_Name_Val_All(ConstantHashValue(117)) = b99.BuildLabelA()
        GRP_No_Name_Val_All(ConstantHashValue(209)) = b99.BuildLabelC()
        GRP_No_Name_Val_All(ConstantHashValue(297)) = b99.FormatDefault()
        GRP_No_Name_Val_All(ConstantHashValue(27)) = b99.BuildLabelB()
        GRP_No_Name_Val_All(ConstantHashValue(136)) = b99.TextHeadingC()
        ' Page 0 sets margins before its titles. Page 1 makes no SetMargins call until after
        ' LayoutPanel.
        b99.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
        GRP_No_Name_Val_All(ConstantHashValue(65)) = b99.MakeTitle(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(120)) = b99.MakeTitle(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        ' The third to fifth titles use page 0's own texts, and the footers below repeat all
        ' three.
        GRP_No_Name_Val_All(ConstantHashValue(98)) = b99.MakeTitle(LookupText(2264476), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(45)) = b99.MakeTitle(LookupText(2266510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(340)) = b99.MakeTitle(LookupText(2266609), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(307)) = b99.FormatPlain(LookupText(2266613))
        GRP_No_Name_Val_All(ConstantHashValue(48)) = b99.BuildFullButtonHeight(CType(ConstantHashValue(12), Enums._ButtonType), LookupText(2266595), LookupText(2266585), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
        PanelLayoutHelper.LayoutPanel(ConstantHashValue(4362), GRP_No_Name_Val_All, b99, ConstantHashValue(85))
        b99.SetPadding(ConstantHashValue(218), ConstantHashValue(85))
        GRP_No_Name_Val_All(ConstantHashValue(64)) = b99.TextHeadingE()
        ' The footer margins start with ConstantHashValue(164), the same first value as the
        ' margins set after SavePage.
        b99.SetMargins(ConstantHashValue(164), ConstantHashValue(206))
        GRP_No_Name_Val_All(ConstantHashValue(41)) = b99.MakeFooter(LookupText(2248885), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(212)) = b99.MakeFooter(LookupText(2270613), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(47)) = b99.MakeFooter(LookupText(2264476), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(524)) = b99.MakeFooter(LookupText(2266510), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(46)) = b99.MakeFooter(LookupText(2266609), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
        GRP_No_Name_Val_All(ConstantHashValue(121)) = b99.FormatPlain(LookupText(2266637))
        b99.SavePage()
        b99.SetMargins(ConstantHashValue(164), ConstantHashValue(309))
        ' The block between SavePage and RestorePage holds seven buttons on page 0 and five on
        ' page 1.
        GRP_No_Name_Val_All(ConstantHashValue(54)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2266850), LookupText(2266898), ConstantHashValue(1220), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(51)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2270613), LookupText(2248760), ConstantHashValue(225), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(116)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2248885), LookupText(2248831), ConstantHashValue(224), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2264476), LookupText(2266885), ConstantHashValue(4363), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(58)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2265188), LookupText(2289566), ConstantHashValue(4364), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(59)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2289559), LookupText(2289538), ConstantHashValue(4365), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(115)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2266609), LookupText(2290561), ConstantHashValue(4366), ConstantHashValue(223))
        b99.RestorePage()
        b99.LayoutColumns(ConstantHashValue(264), ConstantHashValue(27), ConstantHashValue(309))
        GRP_No_Name_Val_All(ConstantHashValue(309)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2290680), LookupText(2280558), ConstantHashValue(4367), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(505)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280602), LookupText(2280700), ConstantHashValue(4368), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(215)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280673), LookupText(2280815), ConstantHashValue(4369), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(105)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280806), LookupText(2280897), ConstantHashValue(4370), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(28)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2280998), LookupText(2277711), ConstantHashValue(4371), ConstantHashValue(223))
        GRP_No_Name_Val_All(ConstantHashValue(472)) = b99.BuildButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2277782), LookupText(2277771), ConstantHashValue(4372), ConstantHashValue(223))
        Return
' Reached only from page 9's last step. It adds the last button, then falls into Finish.
FinishCase9:
        ' Page 9's last fold was closed in case 198 before the jump here, so this button is
        ' written after that EndFold.
        GRP_No_Name_Val_All(ConstantHashValue(56)) = b99.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), LookupText(2392078), LookupText(2380536))
' Common end for page 7 and page 9. Nothing runs after this label.
Finish:
    End Sub

End Module
