''' <summary>
''' Builds text and page controls through loops in which an Integer state is XORed with a
''' ConstantTable2 value on each pass, and the result picks the next Select Case branch. Because of
''' that XOR, the literal assigned before a GoTo is not the case label it reaches. BuildCombinedText
''' loads eighteen string pieces from StringTable, forms every cumulative prefix of them and returns
''' those prefixes longest first, joined by one delimiter. BuildPageButtons lays out labels and four
''' buttons for one page on a PanelState, stores their strings in the caller's controls array and
''' appends the four control indexes to buttonIndexes.
''' </summary>
Module CommandBuilder
    ''' <summary>
    ''' Takes no input, so the result depends only on StringTable and ConstantTable2. Each prefix
    ''' case reads pieces that earlier passes of the loop must already have loaded, and case 193
    ''' reads all eighteen prefixes, so it has to be the last case the loop reaches.
    ''' </summary>
    Private Function BuildCombinedText() As String
        Dim piece1, piece2, piece3, piece4, piece5, piece6, piece7, piece8, piece9 As String
        Dim piece10, piece11, piece12, piece13, piece14, piece15, piece16, piece17, piece18 As String
        Dim prefix1, prefix2, prefix3, prefix4, prefix5, prefix6, prefix7, prefix8, prefix9 As String
        Dim prefix10, prefix11, prefix12, prefix13, prefix14, prefix15, prefix16, prefix17, prefix18 As String
        ' Only pieces 10 through 18 get this separator appended; pieces 1 through 9 are joined
        ' with nothing between them. For example, prefix11 is piece1 through piece9 run together,
        ' then piece10, separator, piece11, separator, so every prefix from the tenth onward ends
        ' in the separator.
        Dim separator As String = StringTable.GetString(3098149)
        Dim state As Integer
        Dim innerState As Integer
        GoTo L3
L0:
        ' The case labels run from 175 to 193. An XOR result outside them falls past End Select
        ' into L3, which resets state to its starting value and runs the loop again.
        state = state Xor ConstantTable2.ConstantHashValue(271)
        Select Case state
            Case 175
                ' Case 175 jumps to L4 outside the Select, which loads piece5 and sets the next
                ' state, so this case sets two pieces in two steps.
                piece6 = StringTable.GetString(3096617)
                GoTo L4
            Case 176
                piece18 = StringTable.GetString(3096651) + separator
                piece17 = StringTable.GetString(3096757) + separator
                state = 17
                GoTo L0
            Case 177
                piece2 = StringTable.GetString(3096725)
                piece1 = StringTable.GetString(3096915)
                state = 21
                GoTo L0
            Case 178
                ' Each prefixN here and below is piece1 through pieceN in order. The pair of
                ' prefixes set in one case always differs by exactly one trailing piece.
                prefix8 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8
                prefix7 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7
                state = ConstantTable2.ConstantHashValue(87)
                GoTo L0
            Case 179
                piece10 = StringTable.GetString(3097022) + separator
                piece9 = StringTable.GetString(3096985)
                state = 16
                GoTo L0
            Case 180
                piece12 = StringTable.GetString(3096964) + separator
                piece11 = StringTable.GetString(3097214) + separator
                state = 28
                GoTo L0
            Case 181
                prefix16 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11 + piece12 + piece13 + piece14 + piece15 + piece16
                prefix15 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11 + piece12 + piece13 + piece14 + piece15
                state = 23
                GoTo L0
            Case 182
                prefix10 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10
                prefix9 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9
                state = 29
                GoTo L0
            Case 183
                prefix6 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6
                prefix5 = piece1 + piece2 + piece3 + piece4 + piece5
                state = 20
                GoTo L0
            Case 184
                prefix14 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11 + piece12 + piece13 + piece14
                prefix13 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11 + piece12 + piece13
                state = 19
                GoTo L0
            Case 185
                piece4 = StringTable.GetString(3097168)
                piece3 = StringTable.GetString(3097297)
                state = 30
                GoTo L0
            Case 186
                ' prefix18 is the full concatenation and is built before prefix17. Control then
                ' moves to L2, which starts the inner loop that builds prefix17.
                prefix18 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11 + piece12 + piece13 + piece14 + piece15 + piece16 +
                    piece17 + piece18
                GoTo L2
L1:
                ' The inner loop uses its own XOR key. Case 176 returns to the outer loop, and
                ' case 174 sets the outer state that the outer loop uses when control returns to
                ' it. An unmatched innerState falls past End Select into L2 and restarts the inner
                ' loop from its seed.
                innerState = innerState Xor ConstantTable2.ConstantHashValue(637)
                Select Case innerState
                    Case 174
                        state = 26
                        innerState = 8
                        GoTo L1
                    Case 175
                        prefix17 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                            piece9 + piece10 + piece11 + piece12 + piece13 + piece14 + piece15 + piece16 +
                            piece17
                        innerState = 22
                        GoTo L1
                    Case 176
                        GoTo L0
                End Select
L2:
                innerState = ConstantTable2.ConstantHashValue(86)
                GoTo L1
            Case 187
                prefix4 = piece1 + piece2 + piece3 + piece4
                prefix3 = piece1 + piece2 + piece3
                state = 18
                GoTo L0
            Case 188
                prefix12 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11 + piece12
                prefix11 = piece1 + piece2 + piece3 + piece4 + piece5 + piece6 + piece7 + piece8 +
                    piece9 + piece10 + piece11
                state = 25
                GoTo L0
            Case 189
                prefix2 = piece1 + piece2
                prefix1 = piece1
                state = 110
                GoTo L0
            Case 190
                piece16 = StringTable.GetString(3097404) + separator
                piece15 = StringTable.GetString(3097375) + separator
                state = 111
                GoTo L0
            Case 191
                piece8 = StringTable.GetString(3097475)
                piece7 = StringTable.GetString(3097582)
                state = 0
                GoTo L0
            Case 192
                piece14 = StringTable.GetString(3097545) + separator
                piece13 = StringTable.GetString(3103922) + separator
                GoTo L5
            Case 193
                ' Joins the prefixes from longest to shortest with the same delimiter and adds a
                ' different closing string at the end. With three pieces A, B and C, delimiter D
                ' and closing T, the same pattern gives ABC D AB D A T. With eighteen pieces,
                ' piece1 appears eighteen times and piece18 once.
                Return prefix18 + StringTable.GetString(3103872) + prefix17 + StringTable.GetString(3103872) +
                    prefix16 + StringTable.GetString(3103872) + prefix15 + StringTable.GetString(3103872) +
                    prefix14 + StringTable.GetString(3103872) + prefix13 + StringTable.GetString(3103872) +
                    prefix12 + StringTable.GetString(3103872) + prefix11 + StringTable.GetString(3103872) +
                    prefix10 + StringTable.GetString(3103872) + prefix9 + StringTable.GetString(3103872) +
                    prefix8 + StringTable.GetString(3103872) + prefix7 + StringTable.GetString(3103872) +
                    prefix6 + StringTable.GetString(3103872) + prefix5 + StringTable.GetString(3103872) +
                    prefix4 + StringTable.GetString(3103872) + prefix3 + StringTable.GetString(3103872) +
                    prefix2 + StringTable.GetString(3103872) + prefix1 + StringTable.GetString(3104030)
        End Select
L3:
        ' Starting state. Every entry into the outer loop begins here.
        state = ConstantTable2.ConstantHashValue(9)
        GoTo L0
L4:
        ' This is the second half of case 175, which set piece6 before jumping here.
        piece5 = StringTable.GetString(3096596)
        state = 22
        GoTo L0
L5:
        ' Case 192 jumps here after loading pieces 13 and 14, only to set its next state.
        state = 27
        GoTo L0
    End Function

    ''' <summary>
    ''' Each button slot index is a ConstantTable2 base plus page, so each page gets its own four
    ''' slots. The controls array must already be large enough for the largest page passed in, or
    ''' the assignments below throw. The label slots written for one page value are fixed and do not
    ''' depend on page.
    ''' </summary>
    Private Sub BuildPageButtons(ByVal page As Integer, ByRef controls() As String, ByRef panel As PanelLayoutHelper.PanelState, ByRef buttonIndexes() As Integer)
        Dim firstIndex As Integer
        Dim thirdIndex As Integer
        Dim secondIndex As Integer
        Dim widthMain As Integer
        Dim widthOther As Integer
        Dim topValue As Integer
        Dim leftBase As Integer
        Dim labelLeft As Integer
        Dim columnLeft As Integer
        Dim caption As String = Nothing
        Dim offset As Integer
        Dim extraOffset As Integer
        Dim lastIndex As Integer
        Dim buildState As Integer
        Dim labelState As Integer
        Dim state As Integer
        Dim hasIndexes As Integer
        ' Slot for the page's main button. firstIndex, secondIndex and thirdIndex are formed the
        ' same way from other bases in the cases below.
        Dim mainIndex As Integer = ConstantTable2.ConstantHashValue(98) + page
        GoTo L1
L0:
        state = state Xor ConstantTable2.ConstantHashValue(636)
        Select Case state
            Case 176
                topValue = ConstantTable2.ConstantHashValue(338)
                GoTo L11
            Case 177
                firstIndex = ConstantTable2.ConstantHashValue(338) + page
                state = 12
                GoTo L0
            Case 178
                leftBase = ConstantTable2.ConstantHashValue(107)
                state = 5
                GoTo L0
            Case 179
                widthOther = ConstantTable2.ConstantHashValue(12)
                state = 0
                GoTo L0
            Case 180
                columnLeft = ConstantTable2.ConstantHashValue(728)
                state = 8
                GoTo L0
            Case 181
                labelLeft = leftBase + ConstantTable2.ConstantHashValue(147)
                state = 4
                GoTo L0
            Case 182
                extraOffset = ConstantTable2.ConstantHashValue(278)
                state = 10
                GoTo L0
            Case 183
                offset = ConstantTable2.ConstantHashValue(0)
                state = 6
                GoTo L0
            Case 184
                ' The caption includes the page number and is reused in the text of all four
                ' buttons.
                caption = StringTable.GetString(3104369) + page.ToString()
                state = 7
                GoTo L0
            Case 185
                widthMain = ConstantTable2.ConstantHashValue(113)
                state = 3
                GoTo L0
            Case 186
                ' When page is at or below this bound, control skips L2, and offset keeps the
                ' value set in case 183. L2 is reached only through case 189.
                If page <= ConstantTable2.ConstantHashValue(4) Then
                    GoTo L3
                End If
                state = 13
                GoTo L0
            Case 187
                secondIndex = ConstantTable2.ConstantHashValue(728) + page
                state = 9
                GoTo L0
            Case 188
                thirdIndex = ConstantTable2.ConstantHashValue(218) + page
                state = ConstantTable2.ConstantHashValue(3)
                GoTo L0
            Case 189
                GoTo L2
        End Select
L1:
        state = ConstantTable2.ConstantHashValue(1)
        GoTo L0
L2:
        ' This is the only place offset takes extraOffset, which moves every button built after it
        ' to the right by extraOffset.
        offset = extraOffset
L3:
        ' The header labels are built only for this one page value. Each of the four label
        ' captions is placed twice, once at its base left and once shifted by extraOffset. The
        ' panel.Indent in case -176 and the Unindent at L6 bracket these labels.
        If page = ConstantTable2.ConstantHashValue(1) Then
            controls(ConstantTable2.ConstantHashValue(198)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104371), labelLeft)
            GoTo L5
L4:
            labelState = labelState Xor ConstantTable2.ConstantHashValue(62)
            Select Case labelState
                Case -182
                    controls(ConstantTable2.ConstantHashValue(204)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104364), columnLeft + extraOffset)
                    labelState = -3
                    GoTo L4
                Case -181
                    controls(ConstantTable2.ConstantHashValue(164)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104345), columnLeft + extraOffset)
                    labelState = -32
                    GoTo L4
                Case -180
                    controls(ConstantTable2.ConstantHashValue(199)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104364), columnLeft)
                    labelState = -1
                    GoTo L4
                Case -179
                    controls(ConstantTable2.ConstantHashValue(221)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104480), columnLeft)
                    labelState = -29
                    GoTo L4
                Case -178
                    controls(ConstantTable2.ConstantHashValue(203)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104371), labelLeft + extraOffset)
                    labelState = -8
                    GoTo L4
                Case -177
                    controls(ConstantTable2.ConstantHashValue(821)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104480), columnLeft + extraOffset)
                    labelState = -7
                    GoTo L4
                Case -176
                    panel.Indent()
                    labelState = -2
                    GoTo L4
                Case -175
                    controls(ConstantTable2.ConstantHashValue(249)) = panel.BuildLabelSizedSimple(StringTable.GetString(3104345), columnLeft)
                    labelState = -4
                    GoTo L4
                Case -174
                    GoTo L6
            End Select
L5:
            ' The label loop seeds from SampleSizeCalculator2 and XORs with ConstantHashValue(62).
            ' An unmatched labelState falls past End Select back to this seed, and only case -174
            ' leaves the loop, through L6.
            labelState = SampleSizeCalculator2.SelectConstant(71)
            GoTo L4
L6:
            panel.Unindent()
        End If
        ' panel is passed ByRef, so whatever SavePage records in it stays in the caller's
        ' variable. A later call whose page equals ConstantHashValue(3) then runs RestorePage on
        ' that variable before building its main button.
        If page = ConstantTable2.ConstantHashValue(1) Then
            panel.SavePage()
        End If
        If page = ConstantTable2.ConstantHashValue(3) Then
            panel.RestorePage()
        End If
        ' The main button's text contains the caption twice. Its left edge is leftBase plus a
        ' fixed step plus offset, and it is built before any of the other three buttons.
        controls(mainIndex) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3104543) + caption + StringTable.GetString(3104628) + caption, page.ToString(), ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(5376), "", topValue, leftBase + ConstantTable2.ConstantHashValue(24) + offset, widthMain)
        GoTo L8
L7:
        ' The button loop seeds at L8 from Support.ValueSource.SeedKey(80). An unmatched
        ' buildState falls past End Select back to that seed, and the loop ends only through case
        ' -170 or L9.
        buildState = buildState Xor ConstantTable2.ConstantHashValue(271)
        Select Case buildState
            Case -176
                panel.Indent()
                buildState = -4
                GoTo L7
            Case -175
                ' A Nothing array has no upper bound to read, so this branch records hasIndexes =
                ' 0 and L10 uses -1 instead.
                If buttonIndexes Is Nothing Then
                    GoTo L9
                End If
                buildState = -7
                GoTo L7
            Case -174
                panel.Unindent()
                buildState = -2
                GoTo L7
            Case -173
                ' The three side buttons share topValue, widthOther and the left edge columnLeft +
                ' offset. They differ only in text suffix, value string and the two numeric
                ' arguments.
                controls(firstIndex) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3104543) + caption + StringTable.GetString(3104609), StringTable.GetString(3104593), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(5377), "", topValue, columnLeft + offset, widthOther)
                buildState = -6
                GoTo L7
            Case -172
                controls(secondIndex) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3104543) + caption + StringTable.GetString(3104595), StringTable.GetString(3104580), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(5379), "", topValue, columnLeft + offset, widthOther)
                buildState = TrialBoundsThree.GetCaseValue(97)
                GoTo L7
            Case -171
                controls(thirdIndex) = panel.BuildButtonSimple(ConstantTable2.ConstantHashValue(7), StringTable.GetString(3104543) + caption + StringTable.GetString(3104582), StringTable.GetString(3104641), ConstantTable2.ConstantHashValue(3932), ConstantTable2.ConstantHashValue(5378), "", topValue, columnLeft + offset, widthOther)
                buildState = -5
                GoTo L7
            Case -170
                hasIndexes = 1
                GoTo L10
        End Select
L8:
        buildState = Support.ValueSource.SeedKey(80)
        GoTo L7
L9:
        hasIndexes = 0
L10:
        ' Example: if buttonIndexes already holds 8 entries, its upper bound is 7, so lastIndex is
        ' 7. If the array is Nothing, lastIndex is -1.
        lastIndex = If(hasIndexes <> 0, buttonIndexes.GetUpperBound(ConstantTable2.ConstantHashValue(0)), -1)
        ' Preserve keeps the existing entries. The four indexes below are written at positions
        ' counted from the old upper bound, so entries from earlier pages stay in the array.
        ReDim Preserve buttonIndexes(lastIndex + ConstantTable2.ConstantHashValue(7))
        buttonIndexes(lastIndex + ConstantTable2.ConstantHashValue(1)) = mainIndex
        buttonIndexes(lastIndex + ConstantTable2.ConstantHashValue(2)) = firstIndex
        buttonIndexes(lastIndex + ConstantTable2.ConstantHashValue(12)) = thirdIndex
        buttonIndexes(lastIndex + ConstantTable2.ConstantHashValue(7)) = secondIndex
        Return
L11:
        state = 2
        GoTo L0
    End Sub

End Module
