Partial Module ButtonSetLoader

    ''' <summary>
    ''' Sets caption and tooltip and writes button and label text into entries, all through ByRef
    ''' parameters. entries must already be long enough for every index looked up from
    ''' ConstantTable2, or the assignment throws IndexOutOfRangeException. Pieces are built across
    ''' many passes, so each case reads locals set by earlier passes.
    ''' </summary>
    Public Sub BuildLayoutStrings(ByVal selector As Integer, ByRef caption As String, ByRef tooltip As String, ByRef entries As String(), ByRef panel As PanelLayoutHelper.PanelState)

        ' String locals not yet assigned are Nothing. Both String.Concat and the & operator treat
        ' Nothing as empty, so a piece read before its state has run drops out of the text
        ' silently instead of throwing.
        Dim tailText As String, columnText As String, rowText As String, headText As String, prefixText As String, middleText As String
        ' suffixA and suffixB are set to empty strings in case 201 and then appear in many joins,
        ' so those slots add nothing to any result unless case 201 changes.
        Dim suffixA As String, suffixB As String, leadText As String, firstText As String
        ' labelB, labelE and labelF are given empty strings in cases 199, 196 and 198. labelA,
        ' labelC, labelD, labelG and labelH get table text in those same cases. A label read
        ' before its case has run is still Nothing, so it also adds nothing.
        Dim labelA As String, labelB As String, labelC As String, labelD As String, labelE As String, labelF As String
        ' labelI is empty from case 194, and labelJ and labelK come from the string table in that
        ' case. Case 188, case 195 and the inner loop of case 202 read them.
        Dim labelG As String, labelH As String, labelI As String, labelJ As String, labelK As String
        ' Case 192 builds groupA, groupB and groupC together. Case 187 reads all three, and case
        ' 191 reads groupC again. Case 184 sets plotA to plotC. Case 187 reads them, and case 191
        ' reads plotB a second time.
        Dim groupA As String, groupB As String, groupC As String, plotA As String, plotB As String, plotC As String
        ' Case 187 produces lineA, lineB and lineC, and only case 191 reads them. Case 191
        ' overwrites combinedText twice: first with the joined lines, then with the wrapped form
        ' that case 190 passes to its button.
        Dim lineA As String, lineB As String, lineC As String, combinedText As String

        ' These stay 0 until cases 190 and 186 set them. Every ApplyValuePair call passes whatever
        ' they hold at that moment, so moving a call to a different state changes the label
        ' heights it builds.
        Dim firstHeight As Integer, secondHeight As Integer

        ' Case 197 sets startA and startB, and case 195 sets startC and startD. Each goes into the
        ' ConstantHashValue(0) slot of a join. startA is used for optionText and referenceText,
        ' startB for outputText, startC for settingText, and startD for the first join of case
        ' 188.
        Dim startA As String, startB As String, startC As String, startD As String
        ' Case 188 reads these four texts, so cases 195 and 202 and the inner loop of case 202
        ' must have run before it. Any of them still Nothing when case 188 runs leaves only its
        ' separator in variableText.
        Dim optionText As String, outputText As String, referenceText As String, settingText As String, variableText As String
        ' emptyText is used only in the ConstantHashValue(7) slot of the caption join in case 185,
        ' where it adds nothing to the result.
        Dim emptyText As String = ""
        ' joinedText holds the eleven-piece join from case 188 just long enough to become the last
        ' text among the four that make up variableText.
        Dim joinedText As String
        ' parts is a reused buffer. Every join first replaces it with a new array, so slots left
        ' unassigned in that join are Nothing and never carry text over from an earlier join. In
        ' VB, New String(n - 1) {} has n elements, indices 0 to n - 1. For example, New String(5)
        ' {} has six elements, and writing index 6 throws IndexOutOfRangeException.
        Dim parts As String()
        ' state drives the outer dispatch and subState only the inner loop inside case 202. Both
        ' hold the post-XOR value while a case body runs.
        Dim state As Integer, subState As Integer

        ' The loop ends only through Case 203. A value with no matching case falls to Case Else,
        ' which restarts from this same start value, so an unmatched value loops again instead of
        ' failing.
        state = ConstantTable2.ConstantHashValue(104)
        ' Exit Do inside case 202 leaves only the inner loop and comes back here, so it does not
        ' end this loop.
        Do
            ' Each pass XORs the current state with the same table value before matching, so a
            ' number written into state inside a case is not itself the next case label. The next
            ' label is that number XOR ConstantTable2.ConstantHashValue(208), and changing either the written
            ' number or the table value reroutes every later step.
            state = state Xor ConstantTable2.ConstantHashValue(208)
            ' Cases assign plain literals such as 10 or 120, and those literals combined with the
            ' table value decide the order in which the cases run. Their order in the source does
            ' not.
            Select Case state

                ' Each ApplyValuePair call writes two entries slots through its ByRef parameters:
                ' a caption label built with firstHeight and, on one path, a detail label built
                ' with secondHeight. The heights in effect when this case runs therefore shape all
                ' six labels.
                Case 183
                    ' Each call writes a caption and detail pair. All three calls share the detail
                    ' text from GetString(1795351) and differ only in caption text and target slots.
                    ApplyValuePair(entries(ConstantTable2.ConstantHashValue(169)), entries(ConstantTable2.ConstantHashValue(503)), firstHeight, secondHeight, StringTable.GetString(1795362), StringTable.GetString(1795351), panel)
                    ' Passing entries(i) to a ByRef parameter lets ApplyValuePair write straight
                    ' into that array element rather than into a copy.
                    ApplyValuePair(entries(ConstantTable2.ConstantHashValue(3189)), entries(ConstantTable2.ConstantHashValue(3247)), firstHeight, secondHeight, StringTable.GetString(1795455), StringTable.GetString(1795351), panel)
                    ApplyValuePair(entries(ConstantTable2.ConstantHashValue(2044)), entries(ConstantTable2.ConstantHashValue(353)), firstHeight, secondHeight, StringTable.GetString(1795487), StringTable.GetString(1795351), panel)
                    state = 10

                ' These plot captions are read by case 187 when lines A to C are built.
                Case 184
                    ' Each caption is fetched once here and kept in a local. Changing which table
                    ' entry is fetched changes every line and combined text built from it.
                    plotA = StringTable.GetString(1795459)
                    plotB = StringTable.GetString(1795558)
                    plotC = StringTable.GetString(1795534)
                    state = 8

                ' Each of firstText, labelE, labelF and emptyText is Nothing or an empty string at
                ' every point in this method. As long as the five indices differ, the caption
                ' therefore always comes out as the GetString(1795588) piece alone.
                Case 185
                    ' The array length comes from ConstantHashValue(15), while the indices are
                    ' separate lookups. Every index written must be below that length. If two
                    ' lookups gave the same index, the later write would replace the earlier
                    ' piece.
                    parts = New String(ConstantTable2.ConstantHashValue(15) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = firstText
                    parts(ConstantTable2.ConstantHashValue(1)) = labelE
                    parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1795588)
                    parts(ConstantTable2.ConstantHashValue(12)) = labelF
                    parts(ConstantTable2.ConstantHashValue(7)) = emptyText
                    ' Slots of parts that are never assigned stay Nothing and add nothing to the
                    ' result.
                    caption = String.Concat(parts)
                    ' The tooltip joins leadText from case 201, headText from case 200, the
                    ' separator, rowText from case 193 and headText again. headText therefore
                    ' appears twice.
                    parts = New String(ConstantTable2.ConstantHashValue(15) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = leadText
                    parts(ConstantTable2.ConstantHashValue(1)) = headText
                    parts(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(1795588)
                    parts(ConstantTable2.ConstantHashValue(12)) = rowText
                    parts(ConstantTable2.ConstantHashValue(7)) = headText
                    tooltip = String.Concat(parts)
                    ' Unlike the buttons in case 189, the last argument here is a fixed table
                    ' value rather than selector, so this entry is the same for every section.
                    entries(ConstantTable2.ConstantHashValue(12)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(648), Enums._RangeType), StringTable.GetString(1795696), StringTable.GetString(1793794), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(3818), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    state = 120

                ' firstHeight is not changed here, so these two captions get whatever firstHeight
                ' holds at this moment, which is 0 until case 190 has run.
                Case 186
                    secondHeight = ConstantTable2.ConstantHashValue(843)
                    ' Both calls pass the same caption and detail strings as case 197 and the
                    ' second call of case 183. They differ only in the entries slots they fill.
                    ApplyValuePair(entries(ConstantTable2.ConstantHashValue(1884)), entries(ConstantTable2.ConstantHashValue(306)), firstHeight, secondHeight, StringTable.GetString(1795455), StringTable.GetString(1795351), panel)
                    ApplyValuePair(entries(ConstantTable2.ConstantHashValue(1885)), entries(ConstantTable2.ConstantHashValue(1529)), firstHeight, secondHeight, StringTable.GetString(1795455), StringTable.GetString(1795351), panel)
                    state = 118

                ' lineC ends without the separator that closes lineA and lineB.
                Case 187
                    lineA = groupA & plotA & StringTable.GetString(1795588)
                    ' columnText, set in case 193, appears only in lineB.
                    lineB = groupB & plotB & columnText & StringTable.GetString(1795588)
                    ' labelG and labelD bracket lineC. Both also appear in the first join of case
                    ' 188.
                    lineC = labelG & groupC & plotC & labelD
                    state = 12

                ' Builds variableText in three joins that must stay in this order. The first gives
                ' joinedText to the second, and the second's result becomes the last piece of the
                ' third.
                Case 188
                    ' The length comes from ConstantHashValue(3), and eleven slots are written
                    ' below. The table must give a length larger than every index used here, or a
                    ' write throws.
                    parts = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = startD
                    parts(ConstantTable2.ConstantHashValue(1)) = labelA
                    parts(ConstantTable2.ConstantHashValue(2)) = middleText
                    parts(ConstantTable2.ConstantHashValue(12)) = prefixText
                    parts(ConstantTable2.ConstantHashValue(7)) = labelC
                    parts(ConstantTable2.ConstantHashValue(15)) = labelD
                    parts(ConstantTable2.ConstantHashValue(8)) = labelI
                    parts(ConstantTable2.ConstantHashValue(6)) = labelJ
                    parts(ConstantTable2.ConstantHashValue(24)) = labelK
                    parts(ConstantTable2.ConstantHashValue(25)) = labelG
                    parts(ConstantTable2.ConstantHashValue(4)) = tailText
                    ' labelI is empty, and any piece whose case has not yet run is Nothing, so
                    ' both add nothing to joinedText.
                    joinedText = String.Concat(parts)
                    ' The same table string goes between each of the four texts as a separator,
                    ' and the last slot gets a different closing string.
                    parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = optionText
                    parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(1795588)
                    parts(ConstantTable2.ConstantHashValue(2)) = outputText
                    parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(1795588)
                    parts(ConstantTable2.ConstantHashValue(7)) = referenceText
                    parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1795588)
                    parts(ConstantTable2.ConstantHashValue(8)) = settingText
                    parts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(1795588)
                    parts(ConstantTable2.ConstantHashValue(24)) = joinedText
                    parts(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(1811423)
                    variableText = String.Concat(parts)
                    ' Wraps variableText in the same prefix sequence that case 191 uses for
                    ' combinedText. If one changes, change the other to match.
                    parts = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = prefixText
                    parts(ConstantTable2.ConstantHashValue(1)) = labelH
                    parts(ConstantTable2.ConstantHashValue(2)) = middleText
                    parts(ConstantTable2.ConstantHashValue(12)) = suffixA
                    parts(ConstantTable2.ConstantHashValue(7)) = suffixB
                    parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1818575)
                    parts(ConstantTable2.ConstantHashValue(8)) = variableText
                    ' The join reads the array, which already holds the previous variableText, so
                    ' overwriting variableText with the result loses nothing.
                    variableText = String.Concat(parts)
                    state = 14

                ' variableText must already hold the text from case 188 before this button is
                ' built.
                Case 189
                    ' The two range buttons pass an empty string where this typed button passes
                    ' variableText. All three pass selector as their last argument.
                    entries(ConstantTable2.ConstantHashValue(10)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1816680), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3599), ConstantTable2.ConstantHashValue(3815), variableText, ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(0), selector)
                    ' The two range buttons differ in range type, string pair and two numeric
                    ' arguments. They share the empty text argument and ConstantHashValue(160).
                    entries(ConstantTable2.ConstantHashValue(8)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(458), Enums._RangeType), StringTable.GetString(1817069), StringTable.GetString(1817142), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(3816), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), selector)
                    entries(ConstantTable2.ConstantHashValue(6)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(268), Enums._RangeType), StringTable.GetString(1816091), StringTable.GetString(1816300), ConstantTable2.ConstantHashValue(3803), ConstantTable2.ConstantHashValue(3817), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), selector)
                    state = 4

                Case 190
                    ' This label is built from a fixed table string and reads no local, so it does
                    ' not depend on which cases ran before.
                    entries(ConstantTable2.ConstantHashValue(147)) = panel.FormatPlain(StringTable.GetString(1816344))
                    ' combinedText comes from case 191. firstHeight is set only after this button,
                    ' so ApplyValuePair calls that run later see the new height and earlier ones
                    ' do not.
                    entries(ConstantTable2.ConstantHashValue(2)) = panel.BuildTypedButtonSimple(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1816680), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3813), ConstantTable2.ConstantHashValue(3814), combinedText, ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(0), selector)
                    firstHeight = ConstantTable2.ConstantHashValue(19)
                    ' This value is still XORed with ConstantHashValue(208) at the top of the loop before
                    ' matching, like the literals in the other cases.
                    state = ConstantTable2.ConstantHashValue(25)

                ' combinedText joins the three lines and then repeats plotB and groupC after them.
                Case 191
                    parts = New String(ConstantTable2.ConstantHashValue(15) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = lineA
                    parts(ConstantTable2.ConstantHashValue(1)) = lineB
                    parts(ConstantTable2.ConstantHashValue(2)) = lineC
                    parts(ConstantTable2.ConstantHashValue(12)) = plotB
                    parts(ConstantTable2.ConstantHashValue(7)) = groupC
                    combinedText = String.Concat(parts)
                    ' Uses the same wrapper as the last step of case 188, ending with the
                    ' GetString(1818575) piece just before the joined text.
                    parts = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = prefixText
                    parts(ConstantTable2.ConstantHashValue(1)) = labelH
                    parts(ConstantTable2.ConstantHashValue(2)) = middleText
                    parts(ConstantTable2.ConstantHashValue(12)) = suffixA
                    parts(ConstantTable2.ConstantHashValue(7)) = suffixB
                    parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(1818575)
                    parts(ConstantTable2.ConstantHashValue(8)) = combinedText
                    combinedText = String.Concat(parts)
                    ' LayoutColumns runs here, after combinedText is final and before case 190
                    ' passes it to the button.
                    panel.LayoutColumns(ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(420), ConstantTable2.ConstantHashValue(158))
                    state = 13

                ' groupA fills seven slots, and groupB and groupC fill six. Each group gets a new
                ' array, so groupA's ConstantHashValue(8) piece cannot carry into the others.
                Case 192
                    parts = New String(ConstantTable2.ConstantHashValue(6) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = labelA
                    parts(ConstantTable2.ConstantHashValue(1)) = labelB
                    parts(ConstantTable2.ConstantHashValue(2)) = labelC
                    parts(ConstantTable2.ConstantHashValue(12)) = prefixText
                    parts(ConstantTable2.ConstantHashValue(7)) = middleText
                    parts(ConstantTable2.ConstantHashValue(15)) = suffixA
                    parts(ConstantTable2.ConstantHashValue(8)) = suffixB
                    ' suffixA, suffixB and labelB are always empty or Nothing, so groupA reduces
                    ' to labelA, labelC, prefixText and middleText in slot order.
                    groupA = String.Concat(parts)
                    parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = labelA
                    parts(ConstantTable2.ConstantHashValue(1)) = labelB
                    parts(ConstantTable2.ConstantHashValue(2)) = labelC
                    parts(ConstantTable2.ConstantHashValue(12)) = middleText
                    parts(ConstantTable2.ConstantHashValue(7)) = suffixA
                    parts(ConstantTable2.ConstantHashValue(15)) = suffixB
                    ' By the same reasoning, groupB reduces to labelA, labelC and middleText, in
                    ' slot order, with no prefixText.
                    groupB = String.Concat(parts)
                    parts = New String(ConstantTable2.ConstantHashValue(8) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = labelA
                    parts(ConstantTable2.ConstantHashValue(1)) = labelB
                    parts(ConstantTable2.ConstantHashValue(2)) = middleText
                    parts(ConstantTable2.ConstantHashValue(12)) = suffixA
                    parts(ConstantTable2.ConstantHashValue(7)) = suffixB
                    parts(ConstantTable2.ConstantHashValue(15)) = labelC
                    ' groupC reduces to labelA, middleText and labelC, in slot order. labelC moves
                    ' to the ConstantHashValue(15) slot here.
                    groupC = String.Concat(parts)
                    state = 11

                ' tailText closes both the first join of case 188 and outputText in case 202.
                ' rowText is read only by the tooltip in case 185.
                Case 193
                    tailText = StringTable.GetString(1816420)
                    columnText = StringTable.GetString(1806107)
                    rowText = StringTable.GetString(1806098)
                    state = 123

                ' labelI is fixed to an empty string here, so every join that includes it gets
                ' nothing from it.
                Case 194
                    labelI = ""
                    labelJ = StringTable.GetString(1806089)
                    labelK = StringTable.GetString(1809286)
                    state = 115

                Case 195
                    startC = StringTable.GetString(1807419)
                    startD = StringTable.GetString(1834460)
                    ' caption and tooltip are assigned only here. If this state never runs, the
                    ' ByRef arguments keep the caller's values.
                    parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                    ' secondHeight is set just before these two calls, so they use the new value.
                    ' The calls in cases 183 and 197 use whatever it held when they ran.
                    parts(ConstantTable2.ConstantHashValue(0)) = startA
                    parts(ConstantTable2.ConstantHashValue(1)) = labelB
                    ' Reads optionText, outputText, referenceText and settingText, which are
                    ' assigned only in cases 195 and 202. The resulting variableText is passed to
                    ' the button built in case 189.
                    parts(ConstantTable2.ConstantHashValue(2)) = labelC
                    parts(ConstantTable2.ConstantHashValue(12)) = labelD
                    parts(ConstantTable2.ConstantHashValue(7)) = labelI
                    parts(ConstantTable2.ConstantHashValue(15)) = labelK
                    ' groupA, groupB and groupC reuse the same labels in different orders.
                    ' prefixText appears only in groupA, and groupC moves labelC to the end.
                    parts(ConstantTable2.ConstantHashValue(8)) = prefixText
                    parts(ConstantTable2.ConstantHashValue(6)) = middleText
                    parts(ConstantTable2.ConstantHashValue(24)) = suffixA
                    ' optionText starts with startA, which is set in case 197. startC and startD,
                    ' set here, are read later in the inner loop of case 202 and in case 188.
                    parts(ConstantTable2.ConstantHashValue(25)) = suffixB
                    ' optionText needs cases 197, 199, 196, 194, 200 and 201 to have run first.
                    ' Any of them that has not run leaves its piece out of the text.
                    optionText = String.Concat(parts)
                    state = 121

                Case 196
                    ' labelC reaches all three groups, optionText, outputText and the first join
                    ' of case 188. labelD closes lineC and sits in every text built in cases 195
                    ' and 202.
                    labelC = StringTable.GetString(1834502)
                    labelD = StringTable.GetString(1823933)
                    ' outputText joins startB, the shared labels and tailText. referenceText and
                    ' settingText are built in the inner loop below.
                    labelE = ""
                    state = 117

                ' This call runs before startA and startB are set in the same case. ApplyValuePair
                ' does not read them, so only the heights at this moment affect these labels.
                Case 197
                    ApplyValuePair(entries(ConstantTable2.ConstantHashValue(956)), entries(ConstantTable2.ConstantHashValue(1067)), firstHeight, secondHeight, StringTable.GetString(1795455), StringTable.GetString(1795351), panel)
                    ' startA is read by optionText and referenceText, startB only by outputText.
                    startA = StringTable.GetString(1824003)
                    startB = StringTable.GetString(1824099)
                    state = 112

                Case 198
                    labelF = ""
                    ' labelG opens lineC, and labelH is read only by the wrapper joins in cases
                    ' 188 and 191.
                    labelG = StringTable.GetString(1824073)
                    labelH = StringTable.GetString(1824704)
                    state = 113

                Case 199
                    firstText = ""
                    ' labelA is read by all three groups, the first join of case 188, and both
                    ' texts built in the inner loop of case 202.
                    labelA = StringTable.GetString(1822992)
                    labelB = ""
                    state = 119

                Case 200
                    ' headText goes into the tooltip twice. prefixText and middleText are read by
                    ' the groups, the wrapper joins in cases 188 and 191, and the texts built in
                    ' cases 195 and 202.
                    headText = StringTable.GetString(1823098)
                    prefixText = StringTable.GetString(1823303)
                    middleText = StringTable.GetString(1848066)
                    state = 122

                Case 201
                    ' Both suffixes are empty strings, so every join gets nothing from them.
                    ' Giving either one a value would change the groups, the wrappers and the
                    ' texts of cases 195 and 202 at once.
                    suffixA = ""
                    suffixB = ""
                    ' leadText is read only as the first piece of the tooltip in case 185.
                    leadText = StringTable.GetString(1848196)
                    state = 116

                Case 202
                    ' outputText is built first, then the inner loop builds referenceText and
                    ' settingText. Of the three, only case 188 reads them afterwards.
                    parts = New String(ConstantTable2.ConstantHashValue(3) - 1) {}
                    parts(ConstantTable2.ConstantHashValue(0)) = startB
                    parts(ConstantTable2.ConstantHashValue(1)) = labelB
                    parts(ConstantTable2.ConstantHashValue(2)) = prefixText
                    parts(ConstantTable2.ConstantHashValue(12)) = suffixA
                    parts(ConstantTable2.ConstantHashValue(7)) = suffixB
                    parts(ConstantTable2.ConstantHashValue(15)) = labelC
                    parts(ConstantTable2.ConstantHashValue(8)) = labelD
                    parts(ConstantTable2.ConstantHashValue(6)) = labelI
                    parts(ConstantTable2.ConstantHashValue(24)) = labelJ
                    parts(ConstantTable2.ConstantHashValue(25)) = labelK
                    parts(ConstantTable2.ConstantHashValue(4)) = tailText
                    outputText = String.Concat(parts)

                    ' The inner loop has its own start and XOR values. It leaves only through
                    ' -181. Case -183 sets the outer state to 15 and then sends subState to -3, so
                    ' the outer state changes while the inner loop keeps running. Any other value
                    ' restarts from SelectConstant(70).
                    subState = SampleSizeCalculator2.SelectConstant(70)
                    Do
                        ' subState is XORed with ConstantHashValue(681), the same value that case
                        ' 7 of FillSectionEntries uses for its own steps.
                        subState = subState Xor ConstantTable2.ConstantHashValue(681)
                        Select Case subState
                            ' referenceText and settingText share labelA, labelB, middleText, the
                            ' empty suffixes and labelD. referenceText starts with startA and puts
                            ' prefixText before labelI and labelJ. settingText starts with startC
                            ' and has no prefixText.
                            Case -184
                                parts = New String(ConstantTable2.ConstantHashValue(4) - 1) {}
                                parts(ConstantTable2.ConstantHashValue(0)) = startA
                                parts(ConstantTable2.ConstantHashValue(1)) = labelA
                                parts(ConstantTable2.ConstantHashValue(2)) = labelB
                                parts(ConstantTable2.ConstantHashValue(12)) = middleText
                                parts(ConstantTable2.ConstantHashValue(7)) = suffixA
                                parts(ConstantTable2.ConstantHashValue(15)) = suffixB
                                parts(ConstantTable2.ConstantHashValue(8)) = labelD
                                parts(ConstantTable2.ConstantHashValue(6)) = prefixText
                                parts(ConstantTable2.ConstantHashValue(24)) = labelI
                                parts(ConstantTable2.ConstantHashValue(25)) = labelJ
                                referenceText = String.Concat(parts)
                                ' The next inner step comes from another table call, so the step
                                ' order here cannot be read from the literals alone.
                                subState = TrialBoundsThree.GetCaseValue(87)
                            Case -183
                                state = 15
                                subState = -3
                            Case -182
                                ' This array takes its length from ConstantHashValue(25), not
                                ' ConstantHashValue(4) as for referenceText. It still writes up to
                                ' the ConstantHashValue(24) slot, and every index must stay below
                                ' the length.
                                parts = New String(ConstantTable2.ConstantHashValue(25) - 1) {}
                                parts(ConstantTable2.ConstantHashValue(0)) = startC
                                parts(ConstantTable2.ConstantHashValue(1)) = labelA
                                parts(ConstantTable2.ConstantHashValue(2)) = labelB
                                parts(ConstantTable2.ConstantHashValue(12)) = middleText
                                parts(ConstantTable2.ConstantHashValue(7)) = suffixA
                                parts(ConstantTable2.ConstantHashValue(15)) = suffixB
                                parts(ConstantTable2.ConstantHashValue(8)) = labelD
                                parts(ConstantTable2.ConstantHashValue(6)) = labelI
                                parts(ConstantTable2.ConstantHashValue(24)) = labelJ
                                settingText = String.Concat(parts)
                                ' -1 is a raw value and is XORed with ConstantHashValue(681) on
                                ' the next pass, like every other value written to subState.
                                subState = -1
                            Case -181
                                ' Only the inner Do ends here. The outer loop then XORs state,
                                ' which is 15 if -183 ran and otherwise still 202, the value
                                ' matched for this case.
                                Exit Do
                            Case Else
                                subState = SampleSizeCalculator2.SelectConstant(70)
                        End Select
                    Loop

                Case 203
                    ' This is the only return. caption, tooltip and entries keep whatever the
                    ' cases wrote before it, and any case that never ran leaves its slots as the
                    ' caller passed them.
                    Exit Sub

                Case Else
                    ' The restart value is the same one used before the loop, so the next pass
                    ' matches the same first case as on entry.
                    state = ConstantTable2.ConstantHashValue(104)

            End Select
        Loop

    End Sub


    ''' <summary>
    ''' Writes caption at once using firstHeight. detail is written on only one inner path, using
    ''' secondHeight. The loop's only exit is selectorCode -177 under branch -181 and route 170;
    ''' every other path recomputes the codes and loops again.
    ''' </summary>
    Private Sub ApplyValuePair(ByRef caption As String, ByRef detail As String, ByVal firstHeight As Integer, ByVal secondHeight As Integer, ByRef captionText As String, ByRef detailText As String, ByRef panel As PanelLayoutHelper.PanelState)

        ' Only route is XORed at the top of each pass. selectorCode picks the action, branch picks
        ' the middle level, and route the outer level, and all three must line up under route 170
        ' for any action, including the exit, to run.
        Dim selectorCode As Integer, branch As Integer, route As Integer

        ' caption is written before the loop on every call, so it is set even on paths that never
        ' reach the detail label.
        caption = panel.BuildLabelWithHeight(captionText, firstHeight)
        ' The dispatch codes come from other lookups, so those tables decide which of detail, Indent
        ' and Unindent runs, and in what order.
        selectorCode = ShapeFrm2.ComputeSelectorCode(122)
        ' branch starts as -4 XOR ConstantHashValue(61). Branch case -180 resets it to the same
        ' value together with selectorCode and route, which restarts the whole dispatch.
        branch = -4
        branch = branch Xor ConstantTable2.ConstantHashValue(61)
        route = ConstantTable2.ConstantHashValue(66)
        Do
            ' route, branch and selectorCode are each XORed with their own table value before
            ' matching. Literals such as 28, -4 or -27 are inputs to that XOR, not case labels.
            route = route Xor ConstantTable2.ConstantHashValue(636)
            Select Case route
                Case 170
                    Select Case branch
                        Case -181
                            Select Case selectorCode
                                ' Every action case ends the same way. It sets selectorCode from a
                                ' literal XOR ConstantHashValue(49), branch from SeedKey(90) and
                                ' route to 28, so the next action comes from those lookups.
                                Case -180
                                    detail = panel.BuildLabelWithHeight(detailText, secondHeight)
                                    selectorCode = -27
                                    selectorCode = selectorCode Xor ConstantTable2.ConstantHashValue(49)
                                    branch = Support.ValueSource.SeedKey(90)
                                    route = 28
                                Case -179
                                    ' Indent and Unindent act on panel, which is passed ByRef and
                                    ' is the same object BuildLabelWithHeight uses for both
                                    ' labels.
                                    panel.Indent()
                                    selectorCode = -25
                                    selectorCode = selectorCode Xor ConstantTable2.ConstantHashValue(49)
                                    branch = Support.ValueSource.SeedKey(90)
                                    route = 28
                                Case -178
                                    panel.Unindent()
                                    selectorCode = -28
                                    selectorCode = selectorCode Xor ConstantTable2.ConstantHashValue(49)
                                    branch = Support.ValueSource.SeedKey(90)
                                    route = 28
                                Case -177
                                    Exit Sub
                                ' An unmatched selectorCode does not leave the loop. branch is
                                ' rebuilt from -3 and route goes back to its start, so the codes
                                ' are tried again on a later pass.
                                Case Else
                                    branch = -3
                                    branch = branch Xor ConstantTable2.ConstantHashValue(61)
                                    route = ConstantTable2.ConstantHashValue(66)
                            End Select
                        Case -180
                            ' Recomputes selectorCode from ComputeSelectorCode(122), the same
                            ' start used before the loop, so this branch starts the dispatch over.
                            selectorCode = ShapeFrm2.ComputeSelectorCode(122)
                            branch = -4
                            branch = branch Xor ConstantTable2.ConstantHashValue(61)
                            route = ConstantTable2.ConstantHashValue(66)
                        Case -179
                            ' XOR undoes itself, so applying ConstantHashValue(49) to selectorCode
                            ' a second time restores the earlier value. For example, 5 Xor 3 is 6,
                            ' and 6 Xor 3 is 5 again.
                            selectorCode = selectorCode Xor ConstantTable2.ConstantHashValue(49)
                            branch = Support.ValueSource.SeedKey(90)
                            route = 28
                        Case Else
                            ' 27 and 28 are raw values. They become case values only after the XOR
                            ' with ConstantHashValue(636) at the top of the loop.
                            route = 27
                    End Select
                Case 171
                    ' Route 171 fetches only a new branch and leaves selectorCode as it was.
                    branch = Support.ValueSource.SeedKey(90)
                    route = 28
                Case 172
                    ' Route 172 XORs branch with ConstantHashValue(61) again, which undoes an
                    ' earlier XOR by the same value.
                    branch = branch Xor ConstantTable2.ConstantHashValue(61)
                    route = ConstantTable2.ConstantHashValue(66)
                Case Else
                    ' Any other route goes back to the start value from before the loop, so the
                    ' next pass sees the same route as the first.
                    route = ConstantTable2.ConstantHashValue(66)
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Fills the entries for one procedure section chosen by selector. Only the slots named for
    ''' that selector are written, and the other slots keep their previous contents. Selector -1 and
    ''' any value not listed leave entries unchanged.
    ''' </summary>
    Public Sub FillSectionEntries(ByVal selector As Integer, ByRef entries As String(), ByRef panel As PanelLayoutHelper.PanelState)

        ' Each numbered case writes one FormatPlain label and one or two buttons. Every button
        ' here comes from BuildTypedButtonHeight with CType(ConstantHashValue(1),
        ' Enums._ButtonType) as its type.
        Select Case selector

            ' The GetString(1837095) label is used by cases 0, 16, 17, 18, 20 and 28 to 31. All
            ' other numbered sections use GetString(1837182).
            Case 0
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                ' The text argument is an empty string here. Cases 1, 2, 4, 5, 17, 18, 24, 25, 30
                ' and 31 pass a table string instead.
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3747), ConstantTable2.ConstantHashValue(3819), "", ConstantTable2.ConstantHashValue(218))

            ' Cases 1, 2, 4 and 5 differ only in the two numeric constants after ConstantHashValue(0). Cases 24
            ' and 25 repeat cases 1 and 2 and add the ConstantHashValue(94) button.
            Case 1
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837171), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3820), ConstantTable2.ConstantHashValue(3821), StringTable.GetString(1837227), ConstantTable2.ConstantHashValue(116))

            Case 2
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837171), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3822), ConstantTable2.ConstantHashValue(3823), StringTable.GetString(1837227), ConstantTable2.ConstantHashValue(116))

            ' Uses the same caption string as case 0 but passes ConstantHashValue(0), a different
            ' numeric pair and ConstantHashValue(191) as the last argument.
            Case 3
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2497), ConstantTable2.ConstantHashValue(3824), "", ConstantTable2.ConstantHashValue(191))

            Case 4
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837171), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3825), ConstantTable2.ConstantHashValue(3826), StringTable.GetString(1837227), ConstantTable2.ConstantHashValue(116))

            Case 5
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837171), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3611), ConstantTable2.ConstantHashValue(3827), StringTable.GetString(1837227), ConstantTable2.ConstantHashValue(116))

            ' Writes two buttons through a small dispatch loop. The loop ends only when the step
            ' reaches 177 after the XOR, and unmatched steps restart from ConstantHashValue(7).
            Case 6
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                ' sixthStep is declared inside this Case block, so it exists only here and starts
                ' again from ConstantHashValue(7) on every call.
                Dim sixthStep As Integer = ConstantTable2.ConstantHashValue(7)
                Do
                    sixthStep = sixthStep Xor ConstantTable2.ConstantHashValue(191)
                    ' Steps 175 and 176 each write one button and set a raw value that is XORed
                    ' before the next match. Which button is written first therefore depends on
                    ' the table values, not on the order of the cases.
                    Select Case sixthStep
                        Case 175
                            entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3829), ConstantTable2.ConstantHashValue(3830), "", ConstantTable2.ConstantHashValue(265))
                            sixthStep = 5
                        Case 176
                            ' This button matches case 7's ConstantHashValue(4) button except for
                            ' the fifth argument, ConstantHashValue(3828) here against
                            ' ConstantHashValue(3831) there.
                            entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3718), ConstantTable2.ConstantHashValue(3828), "", ConstantTable2.ConstantHashValue(218))
                            sixthStep = 27
                        Case 177
                            Exit Do
                        Case Else
                            sixthStep = ConstantTable2.ConstantHashValue(7)
                    End Select
                Loop

            ' Follows the same two-button pattern as case 6, with its own start, XOR value and
            ' exit label 183. Its button in slot ConstantHashValue(110) matches case 6's, argument for
            ' argument.
            Case 7
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                ' seventhStep has its own block scope, separate from sixthStep.
                Dim seventhStep As Integer = ConstantTable2.ConstantHashValue(12)
                Do
                    ' The XOR value is ConstantHashValue(681), not ConstantHashValue(191) as in
                    ' case 6, so the raw values 0 and 1 below are resolved against a different
                    ' table value.
                    seventhStep = seventhStep Xor ConstantTable2.ConstantHashValue(681)
                    Select Case seventhStep
                        Case 181
                            entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3718), ConstantTable2.ConstantHashValue(3831), "", ConstantTable2.ConstantHashValue(218))
                            seventhStep = 0
                        Case 182
                            entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3829), ConstantTable2.ConstantHashValue(3830), "", ConstantTable2.ConstantHashValue(265))
                            seventhStep = 1
                        Case 183
                            Exit Do
                        Case Else
                            seventhStep = ConstantTable2.ConstantHashValue(12)
                    End Select
                Loop

            ' Cases 8, 11 and 13 build the same ConstantHashValue(110) button. Cases 14, 15 and 19 share a
            ' different one.
            Case 8
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3734), ConstantTable2.ConstantHashValue(3832), "", ConstantTable2.ConstantHashValue(265))

            ' Cases 9 and 10 differ only in the fourth argument, ConstantHashValue(2573) against
            ' ConstantHashValue(3829).
            Case 9
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2573), ConstantTable2.ConstantHashValue(518), "", ConstantTable2.ConstantHashValue(265))

            Case 10
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3829), ConstantTable2.ConstantHashValue(518), "", ConstantTable2.ConstantHashValue(265))

            ' Cases 11 and 13 differ only in the fifth argument of the ConstantHashValue(4)
            ' button, ConstantHashValue(3833) against ConstantHashValue(3836).
            Case 11
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3735), ConstantTable2.ConstantHashValue(3833), "", ConstantTable2.ConstantHashValue(116))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3734), ConstantTable2.ConstantHashValue(3832), "", ConstantTable2.ConstantHashValue(265))

            ' Case 21 writes the same ConstantHashValue(4) button but puts its second button in
            ' slot ConstantHashValue(111) rather than ConstantHashValue(110).
            Case 12
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3728), ConstantTable2.ConstantHashValue(3834), "", ConstantTable2.ConstantHashValue(191))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3729), ConstantTable2.ConstantHashValue(3835), "", ConstantTable2.ConstantHashValue(191))

            Case 13
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3735), ConstantTable2.ConstantHashValue(3836), "", ConstantTable2.ConstantHashValue(116))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3734), ConstantTable2.ConstantHashValue(3832), "", ConstantTable2.ConstantHashValue(265))

            ' Cases 14 and 15 differ only in ConstantHashValue(3837) against
            ' ConstantHashValue(3838). Cases 28 and 29 reuse these ConstantHashValue(4) buttons
            ' with the GetString(1837095) label and without the slot ConstantHashValue(110)
            ' button.
            Case 14
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3716), ConstantTable2.ConstantHashValue(3837), "", ConstantTable2.ConstantHashValue(116))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2573), ConstantTable2.ConstantHashValue(1249), "", ConstantTable2.ConstantHashValue(265))

            Case 15
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3716), ConstantTable2.ConstantHashValue(3838), "", ConstantTable2.ConstantHashValue(116))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2573), ConstantTable2.ConstantHashValue(1249), "", ConstantTable2.ConstantHashValue(265))

            ' Case 20 matches this case except that its button passes ConstantHashValue(0) and the
            ' pair ConstantHashValue(1012), ConstantHashValue(1013).
            Case 16
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3632), ConstantTable2.ConstantHashValue(3757), "", ConstantTable2.ConstantHashValue(191))

            ' Cases 17 and 18 differ only in ConstantHashValue(3749) against
            ' ConstantHashValue(3758). Case 30 repeats case 17's arguments with a different text
            ' string and different slots.
            Case 17
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837257), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3749), StringTable.GetString(1837373), ConstantTable2.ConstantHashValue(218))

            Case 18
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837257), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3758), StringTable.GetString(1837373), ConstantTable2.ConstantHashValue(218))

            Case 19
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(110)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2573), ConstantTable2.ConstantHashValue(1249), "", ConstantTable2.ConstantHashValue(265))

            Case 20
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1012), ConstantTable2.ConstantHashValue(1013), "", ConstantTable2.ConstantHashValue(191))

            Case 21
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3728), ConstantTable2.ConstantHashValue(3834), "", ConstantTable2.ConstantHashValue(191))
                entries(ConstantTable2.ConstantHashValue(111)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1414), ConstantTable2.ConstantHashValue(526), "", ConstantTable2.ConstantHashValue(85))

            ' This ConstantHashValue(4) button equals case 11's except for its last argument,
            ' ConstantHashValue(85) instead of ConstantHashValue(116). The slot
            ' ConstantHashValue(111) button is the same one case 27 writes.
            Case 22
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3735), ConstantTable2.ConstantHashValue(3833), "", ConstantTable2.ConstantHashValue(85))
                entries(ConstantTable2.ConstantHashValue(111)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3839), ConstantTable2.ConstantHashValue(3840), "", ConstantTable2.ConstantHashValue(265))

            ' The ConstantHashValue(4) button has the same arguments as case 0's, but the label
            ' uses GetString(1837182). The added ConstantHashValue(94) button is the one cases 24
            ' to 26 also write.
            Case 23
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837078), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3747), ConstantTable2.ConstantHashValue(3819), "", ConstantTable2.ConstantHashValue(218))
                entries(ConstantTable2.ConstantHashValue(94)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837354), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))

            Case 24
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837171), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3820), ConstantTable2.ConstantHashValue(3821), StringTable.GetString(1837227), ConstantTable2.ConstantHashValue(116))
                entries(ConstantTable2.ConstantHashValue(94)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837354), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))

            Case 25
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837171), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3822), ConstantTable2.ConstantHashValue(3823), StringTable.GetString(1837227), ConstantTable2.ConstantHashValue(116))
                entries(ConstantTable2.ConstantHashValue(94)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837354), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))

            ' Only the label and the ConstantHashValue(94) button are written. Slot
            ' ConstantHashValue(4) is left untouched, so any earlier button there stays.
            Case 26
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(94)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837354), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1364), ConstantTable2.ConstantHashValue(1365), "", ConstantTable2.ConstantHashValue(353))

            ' Writes only the slot ConstantHashValue(111) button that case 22 also builds, leaving
            ' slots ConstantHashValue(4) and ConstantHashValue(110) as they were.
            Case 27
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837182))
                entries(ConstantTable2.ConstantHashValue(111)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837221), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(3839), ConstantTable2.ConstantHashValue(3840), "", ConstantTable2.ConstantHashValue(265))

            Case 28
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3716), ConstantTable2.ConstantHashValue(3837), "", ConstantTable2.ConstantHashValue(116))

            Case 29
                entries(ConstantTable2.ConstantHashValue(18)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(4)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837292), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3716), ConstantTable2.ConstantHashValue(3838), "", ConstantTable2.ConstantHashValue(116))

            ' Cases 30 and 31 write to slots ConstantHashValue(644) and ConstantHashValue(203) instead of ConstantHashValue(18) and
            ' ConstantHashValue(4). The slots used by the other sections are left as they were.
            Case 30
                entries(ConstantTable2.ConstantHashValue(644)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(203)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837257), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3749), StringTable.GetString(1835916), ConstantTable2.ConstantHashValue(218))

            ' Differs from case 30 only in the fifth argument, ConstantHashValue(3750) instead of
            ' ConstantHashValue(3749).
            Case 31
                entries(ConstantTable2.ConstantHashValue(644)) = panel.FormatPlain(StringTable.GetString(1837095))
                entries(ConstantTable2.ConstantHashValue(203)) = panel.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), Enums._ButtonType), StringTable.GetString(1837257), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(3555), ConstantTable2.ConstantHashValue(3750), StringTable.GetString(1835916), ConstantTable2.ConstantHashValue(218))

            ' Left empty so that this selector writes nothing.
            Case -1

        End Select

    End Sub


    ''' <summary>
    ''' Only selector 0 fills anything; every other selector returns with entries unchanged.
    ''' </summary>
    Public Sub FillDefaultEntries(ByVal selector As Integer, ByRef entries As String(), ByRef panel As PanelLayoutHelper.PanelState)

        ' Only the value 0 matches, so negative and positive selectors alike fall through with no
        ' write.
        Select Case selector

            Case 0
                ' FormatRaw builds this label, where the section method uses FormatPlain.
                entries(ConstantTable2.ConstantHashValue(149)) = panel.FormatRaw(StringTable.GetString(1835998))
                ' Like the button in case 185 of BuildLayoutStrings, this range button passes a
                ' fixed table value last rather than selector, and an empty string as its text
                ' argument.
                entries(ConstantTable2.ConstantHashValue(76)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(92), Enums._RangeType), StringTable.GetString(1842224), StringTable.GetString(1842176), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3841), "", ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(265))

        End Select

    End Sub

End Module
