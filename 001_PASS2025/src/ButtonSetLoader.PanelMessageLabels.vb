' Fills a caller-supplied array of panel item labels according to a selector value `s`, with one
' routine each for the error, status and format groups of labels. Every string is built by a
' PanelState builder method (FormatRaw, BuildLabelText, BuildRangeButtonText, BuildToolButtonBasic
' or BuildListText) from StringTable text and ConstantTable2 numbers, and lands in an array slot
' whose index also comes from ConstantTable2. Some branches write straight through. Others run a
' state-variable loop that XORs integers with table values and dispatches on the result with
' Select Case, so which slots get written, and in what order, depends on values returned by
' ConstantTable2, SampleSizeCalculator2 and TrialBoundsThree. The array must already exist and be
' long enough for every table-derived index, or the assignment throws IndexOutOfRangeException.
Partial Module ButtonSetLoader

    ''' <summary>
    ''' Acts only when `s` is 0; any other selector returns with the array unchanged. `lng` is
    ''' passed ByRef, so if PanelState is a value type, any state its builder methods change reaches
    ''' the caller. `newBand` is read only by the two range-button writes, which pass newBand minus
    ''' a table offset as their last argument.
    ''' </summary>
    Public Sub FillErrorMessages(ByVal s As Integer, ByVal newBand As Integer, ByRef tmpItemLabel As String(), ByRef lng As PanelLayoutHelper.PanelState)
        Dim selected As Integer = s
        Dim flowH As Integer
        Dim flowI As Integer
        Dim flowJ As Integer
        If selected = 0 Then
            ' This first slot is written unconditionally, before the jump network starts, so it is
            ' set even if the remaining writes go differently.
            tmpItemLabel(ConstantTable2.ConstantHashValue(2059)) = lng.FormatRaw(StringTable.GetString(2298866))
            ' L6 is the entry to the jump network; it seeds flowH and flowI before any dispatch
            ' happens.
            GoTo L6
L0:
            ' L0 is where control returns after each write in L5. The XOR changes flowH so that
            ' the next visit to L5 selects a different Case. L4 then reseeds flowI and flowJ.
            flowH = flowH Xor ConstantTable2.ConstantHashValue(52)
            GoTo L4
L1:
            flowI = flowI Xor ConstantTable2.ConstantHashValue(636)
            GoTo L3
L2:
            ' Dispatcher: flowJ is XORed first and then matched. 172 defers to flowI, picking L5
            ' to write, L6 to restart or L7 to go back to L0. 173 goes to L4 and 174 to L1, and
            ' any other result falls through to L3, which reloads flowJ. For example, with flowJ =
            ' 5 from L4, Case 173 is reached only if ConstantHashValue(49) is 168, since 5 Xor 168
            ' = 173.
            flowJ = flowJ Xor ConstantTable2.ConstantHashValue(49)
            Select Case flowJ
                Case 172
                    Select Case flowI
                        Case -178
                            GoTo L5
                        Case -177
                            GoTo L6
                        Case -176
                            GoTo L7
                    End Select
                    ' flowI matched none of its cases; flowJ is set to 6 and re-XORed at L2, so
                    ' the loop continues rather than falling out.
                    flowJ = 6
                    GoTo L2
                Case 173
                    GoTo L4
                Case 174
                    GoTo L1
            End Select
L3:
            flowJ = ConstantTable2.ConstantHashValue(6)
            GoTo L2
L4:
            ' Each pass through L4 resets both flowI and flowJ. Stale values from an earlier write
            ' cannot steer the next dispatch.
            flowI = SampleSizeCalculator2.SelectConstant(70)
            flowJ = 5
            GoTo L2
L5:
            ' flowH chooses the label to write: -176 to -173 each write one slot, set a new flowH
            ' and go to L0, and -172 goes to the final write at L8. Any other value sets flowI to
            ' -1 and re-enters through L1.
            Select Case flowH
                Case -176
                    tmpItemLabel(ConstantTable2.ConstantHashValue(507)) = lng.FormatRaw(StringTable.GetString(2319238))
                    flowH = -1
                    GoTo L0
                Case -175
                    ' The same BuildLabelText shape as Case -174: text, zero, a table value and a
                    ' second text, differing only in strings and one number.
                    tmpItemLabel(ConstantTable2.ConstantHashValue(1184)) = lng.BuildLabelText(StringTable.GetString(2325553), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3881), StringTable.GetString(2325606), ConstantTable2.ConstantHashValue(0))
                    flowH = -2
                    GoTo L0
                Case -174
                    tmpItemLabel(ConstantTable2.ConstantHashValue(3175)) = lng.BuildLabelText(StringTable.GetString(2325673), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3883), StringTable.GetString(2325706), ConstantTable2.ConstantHashValue(0))
                    flowH = SampleSizeCalculator2.SelectConstant(78)
                    GoTo L0
                Case -173
                    ' The band argument is newBand minus ConstantHashValue(4), the same expression
                    ' used at L8, so both range buttons in this group share one band offset.
                    tmpItemLabel(ConstantTable2.ConstantHashValue(2060)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2325697), StringTable.GetString(2325815), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3882), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), newBand - ConstantTable2.ConstantHashValue(4))
                    flowH = -3
                    GoTo L0
                Case -172
                    GoTo L8
                Case Else
                    flowI = -1
                    GoTo L1
            End Select
L6:
            ' L6 seeds the dispatcher. flowH comes from TrialBoundsThree and flowI starts at -32,
            ' then L1 XORs flowI before the first dispatch.
            flowH = TrialBoundsThree.GetCaseValue(87)
            flowI = -32
            GoTo L1
L7:
            GoTo L0
L8:
            ' L8 is the only path out of the jump network; every other label jumps back into it.
            ' After this write, control leaves the If block and the method returns.
            tmpItemLabel(ConstantTable2.ConstantHashValue(2773)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2325868), StringTable.GetString(2325815), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3884), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), newBand - ConstantTable2.ConstantHashValue(4))
        End If
    End Sub

    ''' <summary>
    ''' Handles selectors 1 to 4; anything else exits without writing. Cases 1 to 3 write a
    ''' FormatRaw heading and then loop until a dispatch value hits Exit Sub, while Case 4 writes
    ''' two labels directly.
    ''' </summary>
    Public Sub FillStatusMessages(ByVal s As Integer, ByVal newBand As Integer, ByRef tmpItemLabel As String(), ByRef lng As PanelLayoutHelper.PanelState)
        Dim selected As Integer = s
        Dim flowH As Integer
        Dim flowI As Integer
        Dim flowJ As Integer
        Select Case selected
            Case 1
                tmpItemLabel(ConstantTable2.ConstantHashValue(2043)) = lng.FormatRaw(StringTable.GetString(2325828))
                ' flowJ starts from a table value. Each pass XORs it with ConstantHashValue(53):
                ' 183 and 184 write a label and set a literal, 185 leaves, and anything else
                ' resets to the start value.
                flowJ = ConstantTable2.ConstantHashValue(88)
                Do
                    flowJ = flowJ Xor ConstantTable2.ConstantHashValue(53)
                    Select Case flowJ
                        Case 183
                            ' Tool button label built only from the enum value cast from the
                            ' table; no text is passed.
                            tmpItemLabel(ConstantTable2.ConstantHashValue(2059)) = lng.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                            flowJ = 22
                        Case 184
                            tmpItemLabel(ConstantTable2.ConstantHashValue(1184)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(2325978), StringTable.GetString(2326076), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3885), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(59))
                            flowJ = 23
                        Case 185
                            ' Exit Sub is the only way out of this Do loop, so reaching it depends
                            ' on the table values bringing flowJ to 185.
                            Exit Sub
                        Case Else
                            ' An unmatched value restarts from the same seed, so the sequence
                            ' repeats rather than ending.
                            flowJ = ConstantTable2.ConstantHashValue(88)
                    End Select
                Loop
            Case 2
                tmpItemLabel(ConstantTable2.ConstantHashValue(2043)) = lng.FormatRaw(StringTable.GetString(2326078))
                ' Case 2 uses the same seed and XOR constant as Case 1, but its write cases are
                ' 182 and 183 and its exit is 184.
                flowI = ConstantTable2.ConstantHashValue(88)
                Do
                    flowI = flowI Xor ConstantTable2.ConstantHashValue(53)
                    Select Case flowI
                        Case 182
                            tmpItemLabel(ConstantTable2.ConstantHashValue(1184)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(149), PASS_2025.Enums._RangeType), StringTable.GetString(2326094), StringTable.GetString(2326193), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3887), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(817))
                            ' After this write flowI becomes 22, and the next pass tests 22 Xor
                            ' ConstantHashValue(53).
                            flowI = 22
                        Case 183
                            tmpItemLabel(ConstantTable2.ConstantHashValue(507)) = lng.BuildLabelText(StringTable.GetString(2326174), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3886), StringTable.GetString(2326214), ConstantTable2.ConstantHashValue(0))
                            flowI = 24
                        Case 184
                            Exit Sub
                        Case Else
                            flowI = ConstantTable2.ConstantHashValue(88)
                    End Select
                Loop
            Case 3
                ' Case 3 uses a different seed and XOR constant from Cases 1 and 2, and its loop
                ' can write up to three labels after the heading.
                tmpItemLabel(ConstantTable2.ConstantHashValue(887)) = lng.FormatRaw(StringTable.GetString(2326333))
                flowH = ConstantTable2.ConstantHashValue(30)
                Do
                    flowH = flowH Xor ConstantTable2.ConstantHashValue(636)
                    Select Case flowH
                        Case 171
                            tmpItemLabel(ConstantTable2.ConstantHashValue(26)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), PASS_2025.Enums._RangeType), StringTable.GetString(2326386), StringTable.GetString(2326353), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3768), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            flowH = 30
                        Case 172
                            tmpItemLabel(ConstantTable2.ConstantHashValue(3173)) = lng.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), PASS_2025.Enums._ToolButton))
                            ' Unlike the other branches, this one reloads flowH from the table
                            ' instead of a literal, so its next dispatch value comes wholly from
                            ' ConstantTable2.
                            flowH = ConstantTable2.ConstantHashValue(102)
                        Case 173
                            ' Same range type, first text and table arguments as the Case 1 range
                            ' button, but with a different second text and a zero last argument.
                            tmpItemLabel(ConstantTable2.ConstantHashValue(102)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(19), PASS_2025.Enums._RangeType), StringTable.GetString(2325978), StringTable.GetString(2326444), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3885), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            flowH = 27
                        Case 174
                            Exit Sub
                        Case Else
                            flowH = ConstantTable2.ConstantHashValue(30)
                    End Select
                Loop
            Case 4
                ' Case 4 has no dispatcher. Both writes always happen, and the range button
                ' matches Case 3's slot and arguments except for its second text.
                tmpItemLabel(ConstantTable2.ConstantHashValue(887)) = lng.FormatRaw(StringTable.GetString(2326439))
                tmpItemLabel(ConstantTable2.ConstantHashValue(26)) = lng.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), PASS_2025.Enums._RangeType), StringTable.GetString(2326386), StringTable.GetString(2324556), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(3768), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            ' Selector 0 and values above 4 fall here, leaving the array untouched.
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Handles selectors 0 to 9, writing the two slots at ConstantHashValue(141) and
    ''' ConstantHashValue(967) with BuildListText. Cases 0 to 8 write both directly; Case 9 goes
    ''' through a jump network and can write both slots. Other selectors return unchanged.
    ''' </summary>
    Public Sub FillFormatMessages(ByVal s As Integer, ByRef tmpItemLabel As String(), ByRef lng As PanelLayoutHelper.PanelState)
        Dim selected As Integer = s
        Dim itemCode As Integer
        Dim flowH As Integer
        Dim flowI As Integer
        Dim flowJ As Integer
        Select Case selected
            Case 0
                ' In Cases 0 to 8, only the text and the second argument vary between cases; the
                ' last three arguments are the same table values every time.
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2324772), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2324857), ConstantTable2.ConstantHashValue(3259), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 1
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2324845), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2324830), ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 2
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2310645), ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2310613), ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 3
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2315855), ConstantTable2.ConstantHashValue(667), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2315958), ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 4
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2315943), ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2316031), ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 5
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2310645), ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2316014), ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 6
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2316202), ConstantTable2.ConstantHashValue(1328), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2314328), ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 7
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2314308), ConstantTable2.ConstantHashValue(765), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2314401), ConstantTable2.ConstantHashValue(3259), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 8
                tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2314308), ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2314436), ConstantTable2.ConstantHashValue(3213), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                Exit Sub
            Case 9
                ' itemCode is read once and shared by both Case 9 writes, in place of the per-case
                ' second argument used above.
                itemCode = ConstantTable2.ConstantHashValue(521)
                GoTo L8
L2:
                ' L2 follows each write: flowH is XORed so that L7 picks a different Case next
                ' time.
                flowH = flowH Xor ConstantTable2.ConstantHashValue(633)
                GoTo L6
L3:
                flowI = flowI Xor ConstantTable2.ConstantHashValue(208)
                GoTo L5
L4:
                flowJ = flowJ Xor ConstantTable2.ConstantHashValue(637)
                ' Same dispatcher shape as in FillErrorMessages. 174 defers to flowI, choosing L7
                ' to write, L8 to restart or L2 to advance flowH. 175 goes to L6, 176 to L3, and
                ' anything else falls through to L5.
                Select Case flowJ
                    Case 174
                        Select Case flowI
                            Case -173
                                GoTo L7
                            Case -172
                                GoTo L8
                            Case -171
                                GoTo L2
                        End Select
                        ' No flowI case matched; flowJ becomes 23 and is re-XORed at L4.
                        flowJ = 23
                        GoTo L4
                    Case 175
                        GoTo L6
                    Case 176
                        GoTo L3
                End Select
L5:
                flowJ = ConstantTable2.ConstantHashValue(120)
                GoTo L4
L6:
                ' flowI is reseeded from SampleSizeCalculator2 and flowJ is set to 8 on every pass
                ' through L6.
                flowI = SampleSizeCalculator2.SelectConstant(81)
                flowJ = 8
                GoTo L4
L7:
                ' flowH 171 and 172 each write one slot, 173 leaves, and any other value sets
                ' flowI to -25 and re-enters through L3.
                Select Case flowH
                    Case 171
                        ' The third argument here comes from ConstantHashValue(68), not the
                        ' ConstantHashValue(8) used in Cases 0 to 8.
                        tmpItemLabel(ConstantTable2.ConstantHashValue(967)) = lng.BuildListText(StringTable.GetString(2314528), itemCode, ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                        flowH = 26
                        GoTo L2
                    Case 172
                        tmpItemLabel(ConstantTable2.ConstantHashValue(141)) = lng.BuildListText(StringTable.GetString(2314593), itemCode, ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                        flowH = 28
                        GoTo L2
                    Case 173
                        ' Exit Sub is the only way out of the Case 9 jump network.
                        Exit Sub
                    Case Else
                        flowI = -25
                        GoTo L3
                End Select
L8:
                ' L8 is the entry for Case 9: flowH comes from the table and flowI starts at -26,
                ' then L3 XORs flowI before the first dispatch.
                flowH = ConstantTable2.ConstantHashValue(458)
                flowI = -26
                GoTo L3
            ' Negative selectors and values above 9 leave both slots untouched.
            Case Else
                Exit Sub
        End Select
    End Sub

End Module
