' Routes menu and drop-down selections to the main window's panels, lists and ribbon tabs, and
' parses one numeric field of a delimited string into an estimate method. Drop-down handlers turn
' the selected index into the matching list item, then either replay its click or forward it to a
' menu handler, so each drop-down must stay in step with its list. Menu handlers read an integer
' from the clicked item's Tag and pass it to FormNavigator or GlobalState.PanelForms.
Imports GALVITRO

Partial Module MenuActions

    Public Sub OnCurrentsDropDownChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The list item at this index is passed on as sender, so it must be a ToolStripMenuItem
        ' and a selection must exist.
        Dim i As Integer = DirectCast(sender, DropDownButtonOrange).SelectedIndex
        ActivateCurrentMenuItem(FormRegistry.AppState.MainForm.CurrentsList.Items(i), e)
    End Sub

    Public Sub ActivateCurrentMenuItem(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        Application.DoEvents()
        FormNavigator.ShowWaitCursor()
        i = CInt(DirectCast(sender, ToolStripMenuItem).Tag)
        FormNavigator.OpenPanelForm(i)
    End Sub

    Public Sub SelectFavoriteItem(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer = DirectCast(sender, DropDownButtonOrange).SelectedIndex

        If i = -1 Then
            FormRegistry.AppState.ItemListForm.ShowItemList()
            Exit Sub
        End If

        Dim tagValue As Integer = CInt(DirectCast(sender, DropDownButtonOrange).Tag)

        If tagValue = 0 Then
            FormRegistry.AppState.MainForm.FavoritesList.Items(i).PerformClick()
            Exit Sub
        End If

        ' Indexes past the favorites' upper bound, adjusted by a constant, open the panel numbered
        ' by the tag's magnitude instead of a list entry.
        If i > GlobalState.FavoriteItems.GetUpperBound(ConstantTable2.ConstantHashValue(0)) - ConstantTable2.ConstantHashValue(1) Then
            GlobalState.PanelForms(Math.Abs(tagValue)).ShowPanel()
            Exit Sub
        End If

        FormRegistry.AppState.MainForm.FavoritesList.Items(i).PerformClick()

    End Sub

    Public Sub SelectRecentItem(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer = DirectCast(sender, DropDownButtonOrange).SelectedIndex
        FormRegistry.AppState.MainForm.RecentList.Items(i).PerformClick()
    End Sub

    Public Sub ActivateToolMenuItem(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        Application.DoEvents()
        FormNavigator.ShowWaitCursor()
        i = CInt(DirectCast(sender, ToolStripMenuItem).Tag)

        ' Tags up to a threshold name panels directly: -1 is the item list, and any other value
        ' indexes PanelForms by magnitude, so a negative tag reaches the same panel as its
        ' positive counterpart.
        If i <= ConstantTable2.ConstantHashValue(0) Then
            If i = -1 Then
                FormRegistry.AppState.ItemListForm.ShowItemList()
                Exit Sub
            End If
            GlobalState.PanelForms(Math.Abs(i)).ShowPanel()
            Exit Sub
        End If

        ' Larger tags switch the ribbon to a fixed tab before the panel opens.
        GlobalState.MainRibbon.TabStrip.SelectTab(ConstantTable2.ConstantHashValue(2))
        FormNavigator.OpenPanelForm(i)
    End Sub

    Public Sub ActivateToolStripMenu(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer
        Application.DoEvents()
        FormNavigator.ShowWaitCursor()
        GlobalState.MainRibbon.TabStrip.SelectTab(ConstantTable2.ConstantHashValue(1))
        i = CInt(DirectCast(sender, ToolStripMenuItem).Tag)
        FormNavigator.OpenPanelForm(i)
    End Sub

    Public Sub ClickMenuItem(ByVal sender As Object, ByVal e As EventArgs)
        Dim ts As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        RibbonListMenuItemAdd(ts)
    End Sub

    Public Function ParsePassValue(ByVal cx As String) As PASS_2025.Enums.EstimateMethod
        Dim n As Integer
        Dim sa As String() = Nothing
        ' The field at a fixed position is used only if the split yields at least that many fields
        ' and that field is numeric. Otherwise a default constant is returned, and CType accepts
        ' any integer without checking the enum's members.
        If DelimitedTextParser.SplitFields(cx, StringTable.GetString(2428508), sa) >= ConstantTable2.ConstantHashValue(2) Then
            If IsNumeric(sa(ConstantTable2.ConstantHashValue(2))) Then
                n = CInt(sa(ConstantTable2.ConstantHashValue(2)))
            Else
                n = ConstantTable2.ConstantHashValue(0)
            End If
        Else
            n = ConstantTable2.ConstantHashValue(0)
        End If
        Return CType(n, PASS_2025.Enums.EstimateMethod)
    End Function

    Public Sub RefreshMainForm()
        With FormRegistry.AppState
            WindowHelpers.ShowAndActivate(.MainForm)
        End With
    End Sub

End Module
