''' <summary>
''' Builds dialog button and label layouts through a PanelLayoutHelper.PanelState, and assembles a
''' cumulative string list. SetAllGridMsgs_dialog stores each built element at an index the caller
''' chooses, so allGridMsg must already be big enough for those indexes and for the table-constant
''' slots that the single-item branch fills. BuildCumulativeList stands alone: it builds every
''' prefix of a fixed sequence of parts and joins them longest first.
''' </summary>
Friend Module Language

    Private Sub SetAllGridMsgs_dialog(ByVal i_yes_no_cancel As Integer, ByVal i_yes_no As Integer, ByVal i_ok_cancel As Integer, _
                                    ByVal itemCount As Integer, ByVal i_cancel As Integer, ByVal outText As String, ByRef allGridMsg() As String, ByRef msgss As PanelLayoutHelper.PanelState)
        ' These are layout metrics. The three small buttons share _leftSmall, _topSmall and
        ' _sizeSmall, while the main button uses _charSize at its own position.
        Dim _charSize As Integer = 34
        Dim _sizeSmall As Integer = 3
        Dim _leftSmall As Integer = ConstantTable2.ConstantHashValue(141)
        Dim _leftMain As Integer = ConstantTable2.ConstantHashValue(667)
        Dim _top As Integer = ConstantTable2.ConstantHashValue(108)
        ' The vertical offsets come from _top. With _top at 100, the main button is at 105 and the
        ' label at 135, and the rows are lower again by _leftMain plus a table constant.
        Dim _topMain As Integer = _top + 5
        Dim _topLabel As Integer = _top + 35
        Dim _topRows As Integer = _top + _leftMain + ConstantTable2.ConstantHashValue(213)
        Dim _topSmall As Integer = _topRows
        Dim _widthFirst As Integer = ConstantTable2.ConstantHashValue(325)
        Dim countText As String = itemCount.ToString()

        ' Only a single-item dialog gets the extra labels. The first one gets _top - 10 and is
        ' built outside the group, and the other four are grouped together.
        If itemCount = 1 Then
            allGridMsg(ConstantTable2.ConstantHashValue(648)) = msgss.BuildLabelSizedSimple("", _top - 10)
            msgss.BeginGroup()
            allGridMsg(ConstantTable2.ConstantHashValue(206)) = msgss.BuildLabelSizedSimple("", _topLabel)
            allGridMsg(ConstantTable2.ConstantHashValue(110)) = msgss.BuildLabelSizedSimple("", _topRows)
            allGridMsg(ConstantTable2.ConstantHashValue(90)) = msgss.BuildLabelSizedSimple("", _topRows)
            allGridMsg(ConstantTable2.ConstantHashValue(5)) = msgss.BuildLabelSizedSimple("", _topRows)
            msgss.EndGroup()
        End If

        ' The main button is built before the group opens, so it is not part of it. Its text uses
        ' countText twice.
        allGridMsg(i_ok_cancel) = msgss.BuildButtonSimple(PASS_2025.Enums._ButtonType.Normal, "" & countText & "" & countText, outText, ConstantTable2.ConstantHashValue(3927), ConstantTable2.ConstantHashValue(280), "", _leftMain, _topMain, _charSize)

        ' BeginGroup and EndGroup bracket the three small buttons. They share the same left, top
        ' and size and differ only in the table-supplied values and widths.
        msgss.BeginGroup()
        allGridMsg(i_yes_no_cancel) = msgss.BuildButtonSimple(PASS_2025.Enums._ButtonType.Normal, "" & countText & "", "", ConstantTable2.ConstantHashValue(3928), _widthFirst, "", _leftSmall, _topSmall, _sizeSmall)
        allGridMsg(i_yes_no) = msgss.BuildButtonSimple(PASS_2025.Enums._ButtonType.Normal, "" & countText & "", "", ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(269), "", _leftSmall, _topSmall, _sizeSmall)
        allGridMsg(i_cancel) = msgss.BuildButtonSimple(PASS_2025.Enums._ButtonType.Normal, "" & countText & "", "", ConstantTable2.ConstantHashValue(3932), ConstantTable2.ConstantHashValue(4492), "", _leftSmall, _topSmall, _sizeSmall)
        msgss.EndGroup()
    End Sub

    Private Function BuildCumulativeList() As String
        Dim part1 As String = ""
        Dim part2 As String = ""
        Dim part3 As String = ""
        Dim part4 As String = ""
        Dim part5 As String = ""
        Dim part6 As String = ""
        Dim part7 As String = ""
        Dim part8 As String = ""
        Dim part9 As String = ""
        Dim part10 As String = ""
        Dim part11 As String = ""
        Dim part12 As String = ""
        Dim part13 As String = ""
        Dim part14 As String = ""
        Dim part15 As String = ""
        Dim part16 As String = ""
        Dim part17 As String = ""
        Dim part18 As String = ""
        Dim separator As String = ""
        Dim terminator As String = ""

        ' Each level is the previous level plus the next part, so level N holds parts 1 through N
        ' in order.
        Dim level1 As String = part1
        Dim level2 As String = level1 & part2
        Dim level3 As String = level2 & part3
        Dim level4 As String = level3 & part4
        Dim level5 As String = level4 & part5
        Dim level6 As String = level5 & part6
        Dim level7 As String = level6 & part7
        Dim level8 As String = level7 & part8
        Dim level9 As String = level8 & part9
        Dim level10 As String = level9 & part10
        Dim level11 As String = level10 & part11
        Dim level12 As String = level11 & part12
        Dim level13 As String = level12 & part13
        Dim level14 As String = level13 & part14
        Dim level15 As String = level14 & part15
        Dim level16 As String = level15 & part16
        Dim level17 As String = level16 & part17
        Dim level18 As String = level17 & part18

        ' The result lists levels 18 down to 1, with separator between each pair and terminator
        ' only after level1.
        Return level18 & separator & level17 & separator & level16 & separator & level15 & separator & _
               level14 & separator & level13 & separator & level12 & separator & level11 & separator & _
               level10 & separator & level9 & separator & level8 & separator & level7 & separator & _
               level6 & separator & level5 & separator & level4 & separator & level3 & separator & _
               level2 & separator & level1 & terminator
    End Function

End Module
