' Attaches Click handlers from MenuActions to a menu tree, descending into items with drop-down
' children so that only childless menu items get a handler, chosen by Tg's offset from a base
' constant.
Partial Module MenuBinder

    Public Sub WireMenuClickHandlers(ByRef Itm1 As ToolStripItem, ByVal Tg As Integer)
        Dim fDropDown As Boolean, fDropDownItemEvent As Boolean
        Dim Cti1 As ToolStripItem

        ' Only a ToolStripMenuItem can set either flag, so other items such as separators are left
        ' untouched.
        If TypeOf Itm1 Is ToolStripMenuItem Then
            fDropDownItemEvent = ConstantTable2.ConstantHashValue(1) <> 0
            If DirectCast(Itm1, ToolStripMenuItem).DropDownItems.Count = 0 Then fDropDown = ConstantTable2.ConstantHashValue(1) <> 0
        End If

        If fDropDown Then
            ' Offsets 0 and 6 both use ActivateCurrentMenuItem, 0 after PrepareMenuItem, and
            ' unlisted offsets get no handler. Wiring the same item twice adds a second handler.
            Select Case Tg - ConstantTable2.ConstantHashValue(12)
                Case 0
                    PrepareMenuItem(Itm1)
                    AddHandler Itm1.Click, AddressOf MenuActions.ActivateCurrentMenuItem
                Case 1
                    AddHandler Itm1.Click, AddressOf MenuActions.ActivateToolStripMenu
                Case 2
                    AddHandler Itm1.Click, AddressOf MenuActions.ActivateToolMenuItem
                Case 3
                    AddHandler Itm1.Click, AddressOf MenuActions.ClickMenuItem
                Case 6
                    AddHandler Itm1.Click, AddressOf MenuActions.ActivateCurrentMenuItem
            End Select
        ElseIf fDropDownItemEvent Then
            For Each Cti1 In DirectCast(Itm1, ToolStripMenuItem).DropDownItems
                WireMenuClickHandlers(Cti1, Tg)
            Next
        End If

    End Sub

    Public Sub ShowFirstOutput()
        GlobalState.OutputForm.ShowOutputFrm()
    End Sub

    Public Sub ShowSecondOutput()
        GlobalState.DocumentView.ShowOutputFrm()
    End Sub

End Module
