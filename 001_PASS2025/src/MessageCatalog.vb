''' <summary>
''' Turns a numeric message index into text by passing one fixed number per index to
''' StringTable.GetString and returning its result. The module holds no state, so calls need no
''' particular order.
''' </summary>
Module MessageCatalog

    ''' <summary>
    ''' Indexes without a Case, such as 4 or 13, assign nothing, so the function returns Nothing for
    ''' them.
    ''' </summary>
    Public Function GetMessageText(ByVal Index As Integer) As String
        ' Cases are matched by value, not position, so their order can change without changing any
        ' result.
        Select Case Index
            ' Assigning to the function name sets the result, and Select Case runs at most one
            ' branch, so nothing later overwrites it.
            Case 0
                GetMessageText = StringTable.GetString(2568479)
            Case 1
                GetMessageText = StringTable.GetString(2568621)
            Case 2
                GetMessageText = StringTable.GetString(2568728)
            Case 3
                GetMessageText = StringTable.GetString(2568840)

            ' Listed out of order, yet 40 through 44 are each covered once.
            Case 40
                GetMessageText = StringTable.GetString(2569084)
            Case 43
                GetMessageText = StringTable.GetString(2559021)
            Case 44
                GetMessageText = StringTable.GetString(2557715)
            Case 41
                GetMessageText = StringTable.GetString(2582695)
            Case 42
                GetMessageText = StringTable.GetString(2582828)
            ' Index 5 stands alone; 6 through 9 have no Case.
            Case 5
                GetMessageText = StringTable.GetString(2582924)
            Case 10
                GetMessageText = StringTable.GetString(2583075)
            Case 11
                GetMessageText = StringTable.GetString(2583197)
            Case 12
                GetMessageText = StringTable.GetString(2582501)
            Case 20
                GetMessageText = StringTable.GetString(2579851)
            Case 21
                GetMessageText = StringTable.GetString(2579937)

            Case 22
                GetMessageText = StringTable.GetString(2580021)

            Case 34
                GetMessageText = StringTable.GetString(2580081)

            Case 36
                GetMessageText = StringTable.GetString(2580101)

            ' The 30s likewise cover 30 through 36 once each, in scattered order.
            Case 30
                GetMessageText = StringTable.GetString(2580249)
            Case 31
                GetMessageText = StringTable.GetString(2580402)

            Case 35
                GetMessageText = StringTable.GetString(2578469)

            Case 32
                GetMessageText = StringTable.GetString(2578500)
            Case 33
                ' Indexes below 0 or above 44 match no Case and perform no lookup.
                GetMessageText = StringTable.GetString(2596921)

        End Select
    End Function
End Module
