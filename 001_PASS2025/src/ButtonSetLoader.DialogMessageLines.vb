' Builds a set of message lines and passes them to WriteStatusLine. LoadMessages sizes the
' caller's array from a table constant and fills one slot on every call. It then picks a second
' line from the message set, and fills further slots according to which of two modes the current
' mode matches and that mode's option. Every text comes from LookupMessage, which turns a numeric
' id into a string by subtracting a series of table-derived base values and matching each offset
' against a small range. Slots that no branch fills stay Nothing, and ids outside every range give
' an empty string.
Partial Module ButtonSetLoader
    ''' <summary>
    ''' messageSet, mode and the two options decide which slots get filled, and statusId is passed
    ''' through unchanged to WriteStatusLine. count and messages are outputs that every call
    ''' overwrites.
    ''' </summary>
    Public Sub LoadMessages(ByVal messageSet As Integer, ByVal mode As Integer, ByVal firstMode As Integer, ByVal secondMode As Integer, ByVal firstOption As Integer, ByVal secondOption As Integer, ByVal statusId As Integer, ByRef count As Integer, ByRef messages() As String)
        Dim setIndex As Integer
        Dim firstChoice As Integer
        Dim secondChoice As Integer

        ' count comes from the table alone, so it never depends on the arguments. It is the value
        ' handed back to the caller through the ByRef parameter.
        count = ConstantTable2.ConstantHashValue(88)
        ' ReDim without Preserve replaces whatever array the caller passed in, so earlier contents
        ' are lost and every element starts as Nothing. The upper bound count +
        ' ConstantHashValue(1) - 1 gives count + ConstantHashValue(1) elements; for instance, had
        ' the table returned 10 and 1, the array would hold 11 entries, indices 0 to 10.
        ReDim messages(count + ConstantTable2.ConstantHashValue(1) - 1)
        ' This slot is filled unconditionally, before any argument is read, so it is the one line
        ' present for every input.
        messages(ConstantTable2.ConstantHashValue(0)) = LookupMessage(ConstantTable2.ConstantHashValue(0))

        setIndex = messageSet
        ' Only message sets 0 through 5 fill the slot at ConstantHashValue(1). Any other value,
        ' including a negative one, leaves that slot Nothing.
        Select Case setIndex
            Case 0
                messages(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(98))
            Case 1
                messages(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(45))
            Case 2
                messages(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(340))
            Case 3
                messages(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(220))
            Case 4
                messages(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(209))
            Case 5
                messages(ConstantTable2.ConstantHashValue(1)) = LookupMessage(ConstantTable2.ConstantHashValue(212))
        End Select

        ' A Select Case with variable case expressions tests mode against firstMode first, then
        ' against secondMode, and runs only the first match. If both modes are equal, the second
        ' branch is never reached, and a mode that matches neither adds no further lines.
        Select Case mode
            Case firstMode
                ' In the first mode, slot ConstantHashValue(8) gets one text. firstOption then
                ' decides the slots at ConstantHashValue(24) and ConstantHashValue(25).
                messages(ConstantTable2.ConstantHashValue(8)) = LookupMessage(ConstantTable2.ConstantHashValue(158))
                firstChoice = firstOption
                ' Options 0 and 3 fill only slot ConstantHashValue(24), and option 2 fills both
                ' ConstantHashValue(24) and ConstantHashValue(25). Option 1 has an empty case, so
                ' it fills neither slot, the same as any unlisted value.
                Select Case firstChoice
                    Case 0
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                    Case 1
                    Case 2
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                        messages(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(750))
                    Case 3
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                End Select
            Case secondMode
                ' The second mode writes a different text to slot ConstantHashValue(8) than the
                ' first mode does. It also fills slot ConstantHashValue(6), which the first mode
                ' leaves Nothing.
                messages(ConstantTable2.ConstantHashValue(8)) = LookupMessage(ConstantTable2.ConstantHashValue(84))
                messages(ConstantTable2.ConstantHashValue(6)) = LookupMessage(ConstantTable2.ConstantHashValue(83))
                secondChoice = secondOption
                ' Options 0, 1 and 3 fill only ConstantHashValue(24), while options 2 and 4 also
                ' fill ConstantHashValue(25). Values outside 0 to 4 leave both slots Nothing. For
                ' example, secondOption 4 puts the texts for ids ConstantHashValue(42) and
                ' ConstantHashValue(750) into those two slots.
                Select Case secondChoice
                    Case 0
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                    Case 1
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                    Case 2
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                        messages(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(750))
                    Case 3
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                    Case 4
                        messages(ConstantTable2.ConstantHashValue(24)) = LookupMessage(ConstantTable2.ConstantHashValue(42))
                        messages(ConstantTable2.ConstantHashValue(25)) = LookupMessage(ConstantTable2.ConstantHashValue(750))
                End Select
        End Select

        ' The call must follow every assignment above, because the array is handed over at this
        ' point. The caller also receives this array and count through the ByRef parameters.
        WriteStatusLine(ConstantTable2.ConstantHashValue(0), statusId, ConstantTable2.ConstantHashValue(87), messages)
    End Sub

    ''' <summary>
    ''' Maps an id to its text by range dispatch: the id is compared with a threshold, then reduced
    ''' by a base value, and the offset is matched against 0 to n. Each failed range falls through
    ''' to the next base.
    ''' </summary>
    Public Function LookupMessage(ByVal messageId As Integer) As String
        Dim id As Integer
        ' Starting from an empty string means an id that matches no case returns "" rather than
        ' Nothing.
        Dim text As String = ""

        id = messageId

        ' Ids above the ConstantHashValue(659) threshold try three ranges in order: offsets 0 to 2
        ' from ConstantHashValue(136), then 0 to 27 from ConstantHashValue(735), then 0 to 10 from
        ' ConstantHashValue(451). Where ranges overlap, the earlier one wins.
        If id > ConstantTable2.ConstantHashValue(659) Then
            Select Case id - ConstantTable2.ConstantHashValue(136)
                Case 0
                    text = StringTable.GetString(2013581)
                Case 1
                    text = StringTable.GetString(2013805)
                Case 2
                    text = StringTable.GetString(2013895)
                Case Else
                    ' This test is reached only when the offset from ConstantHashValue(136) falls
                    ' outside 0 to 2. For example, an id equal to ConstantHashValue(735) + 3 gives
                    ' offset 3 here and returns string 2011521, provided it did not already fall
                    ' in the first range.
                    Select Case id - ConstantTable2.ConstantHashValue(735)
                        Case 0
                            text = StringTable.GetString(2014142)
                        Case 1
                            text = StringTable.GetString(2012203)
                        Case 2
                            text = StringTable.GetString(2012415)
                        Case 3
                            text = StringTable.GetString(2011521)
                        Case 4
                            text = StringTable.GetString(2011800)
                        Case 5
                            text = StringTable.GetString(2011909)
                        Case 6
                            text = StringTable.GetString(2012113)
                        Case 7
                            text = StringTable.GetString(2002223)
                        Case 8
                            text = StringTable.GetString(2002344)
                        Case 9
                            text = StringTable.GetString(2002386)
                        Case 10
                            text = StringTable.GetString(2002590)
                        Case 11
                            text = StringTable.GetString(2002827)
                        Case 12
                            text = StringTable.GetString(2001007)
                        Case 13
                            text = StringTable.GetString(2001092)
                        Case 14
                            text = StringTable.GetString(2001633)
                        Case 15
                            text = StringTable.GetString(2001819)
                        Case 16
                            text = StringTable.GetString(2000198)
                        Case 17
                            text = StringTable.GetString(2000418)
                        Case 18
                            text = StringTable.GetString(2000534)
                        Case 19
                            text = StringTable.GetString(2000646)
                        Case 20
                            text = StringTable.GetString(2000884)
                        Case 21
                            text = StringTable.GetString(1999038)
                        Case 22
                            text = StringTable.GetString(1999108)
                        Case 23
                            text = StringTable.GetString(1999309)
                        Case 24
                            text = StringTable.GetString(1999602)
                        Case 25
                            text = StringTable.GetString(1999792)
                        Case 26
                            text = StringTable.GetString(2006060)
                        Case 27
                            text = StringTable.GetString(2006268)
                        Case Else
                            ' This is the last range for high ids, and an offset outside 0 to 10
                            ' leaves text empty.
                            Select Case id - ConstantTable2.ConstantHashValue(451)
                                Case 0
                                    text = StringTable.GetString(2005730)
                                Case 1
                                    text = StringTable.GetString(2004195)
                                Case 2
                                    text = StringTable.GetString(2004306)
                                Case 3
                                    text = StringTable.GetString(2004447)
                                Case 4
                                    text = StringTable.GetString(2004711)
                                Case 5
                                    text = StringTable.GetString(2004878)
                                Case 6
                                    text = StringTable.GetString(2003132)
                                Case 7
                                    text = StringTable.GetString(2003220)
                                Case 8
                                    text = StringTable.GetString(2003518)
                                Case 9
                                    text = StringTable.GetString(2003872)
                                Case 10
                                    text = StringTable.GetString(2026705)
                            End Select
                    End Select
            End Select
        ElseIf id = 0 Then
            ' Zero is checked only after the threshold test, so it takes this branch only when
            ' zero does not exceed ConstantHashValue(659).
            text = StringTable.GetString(1947014)
        Else
            ' The remaining ids are nonzero and not above the threshold, including negatives. They
            ' try offsets 0 to 29 from ConstantHashValue(149), then 0 to 5 from
            ' ConstantHashValue(158).
            Select Case id - ConstantTable2.ConstantHashValue(149)
                Case 0
                    text = StringTable.GetString(1945962)
                Case 1
                    text = StringTable.GetString(1937023)
                Case 2
                    text = StringTable.GetString(1937091)
                Case 3
                    text = StringTable.GetString(1937309)
                Case 4
                    text = StringTable.GetString(1935464)
                Case 5
                    text = StringTable.GetString(1935614)
                Case 6
                    text = StringTable.GetString(1935737)
                Case 7
                    text = StringTable.GetString(1959674)
                Case 8
                    text = StringTable.GetString(1950581)
                Case 9
                    text = StringTable.GetString(1966270)
                Case 10
                    text = StringTable.GetString(1966285)
                Case 11
                    text = StringTable.GetString(1966739)
                Case 12
                    text = StringTable.GetString(1966914)
                Case 13
                    text = StringTable.GetString(1993396)
                Case 14
                    text = StringTable.GetString(1993545)
                Case 15
                    text = StringTable.GetString(1991789)
                Case 16
                    text = StringTable.GetString(1992057)
                Case 17
                    text = StringTable.GetString(1992148)
                Case 18
                    text = StringTable.GetString(1992371)
                Case 19
                    text = StringTable.GetString(1990231)
                Case 20
                    text = StringTable.GetString(1990461)
                Case 21
                    text = StringTable.GetString(1990538)
                Case 22
                    text = StringTable.GetString(1988694)
                Case 23
                    text = StringTable.GetString(1988878)
                Case 24
                    text = StringTable.GetString(1989089)
                Case 25
                    text = StringTable.GetString(2007102)
                Case 26
                    text = StringTable.GetString(2007273)
                Case 27
                    text = StringTable.GetString(2007509)
                Case 28
                    text = StringTable.GetString(2007748)
                Case 29
                    text = StringTable.GetString(2007951)
                Case Else
                    ' Only ids outside the ConstantHashValue(149) range reach this test. An offset
                    ' outside 0 to 5 returns the empty string.
                    Select Case id - ConstantTable2.ConstantHashValue(158)
                        Case 0
                            text = StringTable.GetString(2014280)
                        Case 1
                            text = StringTable.GetString(2014459)
                        Case 2
                            text = StringTable.GetString(2014559)
                        Case 3
                            text = StringTable.GetString(2014762)
                        Case 4
                            text = StringTable.GetString(2015024)
                        Case 5
                            text = StringTable.GetString(2015121)
                    End Select
            End Select
        End If

        ' This is the single exit point, so text holds either the matched string or the initial
        ' empty string.
        Return text
    End Function

End Module
