Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The procedure catalogue that the start fills from the screen definitions, and the
''' main window's navigator that lists it and opens a procedure through the tree's own handler
''' (OnTreeNodeAction → FillCategoryWindow → FormNavigator.OpenPanelForm).
''' </summary>
Public Class CatalogueTests

    ''' <summary>
    ''' Non-public instance binding reaches the form's private event handlers and refresh routines,
    ''' which the tests call through reflection with the same sender and arguments a real event
    ''' would pass.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The start and the main window's Load (without the Shown start-up sequence).</summary>
    Private Shared Function StartMainWindow() As PASSFrm
        ' The start runs before the windows are created and loaded, because the assertions read
        ' the catalogue in GlobalState.Procedures that the start fills.
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        ' SuppressShow is global state and stays True after this call; the one test that sets it
        ' to False restores it in its Finally, so later tests start from the same value.
        GlobalState.Settings.SuppressShow = True
        ' The default instance, as the application framework starts it and MenuActions reads it.
        Dim main As PASSFrm = FormRegistry.AppState.MainForm
        ProgramUnderTest.LoadWindow(main)
        Return main
    End Function

    ''' <summary>A mouse selection of a tree node, as the tree raises AfterSelect.</summary>
    Private Shared Sub ClickNode(ByVal main As PASSFrm, ByVal node As TreeNode)
        ' The tree is the sender and ByMouse is the action, the same pair AfterSelect carries. A
        ' category node then fills the button panel, and a procedure node opens that procedure's
        ' window.
        GetType(PASSFrm).GetMethod("OnTreeNodeAction", Flags).Invoke(main, New Object() {main.ProcedureTree, New TreeViewEventArgs(node, TreeViewAction.ByMouse)})
    End Sub

    <Fact>
    Public Sub TreeListsTheCatalogueAndANodeOpensItsProcedure()
        ' FormBuilder.BuildFormFields answers id CHV(55) with the title StringTable 3091044.
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        Try
            ' The catalogue is indexed by procedure id, and the title found here is the same text
            ' the tree node and the opened window show below.
            Assert.Equal("s3091044", GlobalState.Procedures(id).Title)
            ' No screen definition answers id 1 (the macros window) or the highest id.
            Assert.Null(GlobalState.Procedures(1).Title)
            ' Index ProcedureCount is read here, so the catalogue runs from 1 through
            ' ProcedureCount inclusive; the Find test builds its expected list over that same
            ' range.
            Assert.Null(GlobalState.Procedures(GlobalState.ProcedureCount).Title)

            ' All procedures: one category node holding every catalogued procedure.
            Dim catalogued As Integer = GlobalState.Procedures.Count(Function(entry) Not String.IsNullOrEmpty(entry.Title))
            ' Only entries with a non-empty title are counted, so uncatalogued ids such as 1 and
            ' ProcedureCount are not expected as child nodes.
            Assert.Equal(1, main.ProcedureTree.Nodes.Count)
            Dim category As TreeNode = main.ProcedureTree.Nodes(0)
            Assert.Equal(catalogued, category.Nodes.Count)
            ' The node is found by its Tag, not its text, because several ids may share one title.
            ' Single also fails the test if the tag appears zero times or twice.
            Dim node As TreeNode = category.Nodes.Cast(Of TreeNode)().Single(Function(n) CStr(n.Tag) = "Frame " & id)
            Assert.Equal("s3091044", node.Text)

            ClickNode(main, node)

            Dim window As PanelFrm = GlobalState.PanelForms(id)
            Assert.NotNull(window)
            Assert.Equal("s3091044", window.Text)
            ' A single click leaves the window registered in PanelForms under the same id, with an
            ' open count of 1.
            Assert.Equal(1, GlobalState.ProcedureStates(id).Opened)
        Finally
            ' The window is disposed only if it exists, because an assertion may fail before the
            ' click. PanelForms is global, so a window left open would be seen by later tests.
            If GlobalState.PanelForms(ConstantTable2.ConstantHashValue(55)) IsNot Nothing Then GlobalState.PanelForms(ConstantTable2.ConstantHashValue(55)).Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TheCategoryNodeListsItsProceduresAsButtonsAndAButtonOpensOne()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        Try
            ClickNode(main, main.ProcedureTree.Nodes(0))

            ' Only buttons with an Integer Tag are counted, which makes the count line up one to
            ' one with the category's child nodes.
            Dim buttons As List(Of GALVITRO.ButtonOrange) = main.ButtonPanel.Controls.OfType(Of GALVITRO.ButtonOrange)().Where(Function(b) TypeOf b.Tag Is Integer).ToList()
            Assert.Equal(main.ProcedureTree.Nodes(0).Nodes.Count, buttons.Count)
            Dim item As GALVITRO.ButtonOrange = buttons.Single(Function(b) CInt(b.Tag) = id)
            Assert.Equal("s3091044", item.Text)

            ' The button itself is passed as the sender, as a real click on it would pass it.
            GetType(PASSFrm).GetMethod("CategoryButton_Click", Flags).Invoke(main, New Object() {item, EventArgs.Empty})

            Assert.NotNull(GlobalState.PanelForms(id))
        Finally
            If GlobalState.PanelForms(id) IsNot Nothing Then GlobalState.PanelForms(id).Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FindListsTheProceduresWhoseNameHoldsTheSearchText()
        Dim main As PASSFrm = StartMainWindow()
        Try
            main.InputTextBox.Text = "3091044"
            ' The Find button's Click handler.
            GetType(PASSFrm).GetMethod("RunAfterFocus", Flags).Invoke(main, New Object() {main.HelpButton2, EventArgs.Empty})

            ' The expected ids are built in ascending order, and Assert.Equal compares lists in
            ' order. The Find result must therefore be a flat set of root nodes in id order,
            ' holding exactly the procedures with this title.
            Dim expected As List(Of String) = Enumerable.Range(1, GlobalState.ProcedureCount).
                Where(Function(i) GlobalState.Procedures(i).Title = "s3091044").Select(Function(i) "Frame " & i).ToList()
            Assert.Contains("Frame " & ConstantTable2.ConstantHashValue(55), expected)
            Assert.Equal(expected, main.ProcedureTree.Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)).ToList())
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnOpenedProcedureIsUnderRecentAndCurrentAndRecentReopensIt()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        ' Showing is turned on for this test only; the Finally puts it back to True.
        GlobalState.Settings.SuppressShow = False
        Try
            ClickNode(main, main.ProcedureTree.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) CStr(n.Tag) = "Frame " & id))
            Dim refresh As MethodInfo = GetType(PASSFrm).GetMethod("RefreshProcedureLists", Flags)
            refresh.Invoke(main, New Object() {main.RecentButton, EventArgs.Empty})
            ' Index 0 is the newest entry, so it must be the procedure opened just above.
            Assert.Equal(id, CInt(main.RecentList.Items(0).Tag))
            Assert.Equal({id}, main.CurrentsList.Items.Cast(Of ToolStripItem)().Select(Function(item) CInt(item.Tag)).ToArray())
            ' ButtonTextString is split on semicolons, and its first part is the title of the
            ' newest recent entry.
            Assert.Equal("s3091044", main.RecentButton.ButtonTextString.Split(";"c)(0))

            GlobalState.PanelForms(id).Close()
            refresh.Invoke(main, New Object() {main.RecentButton, EventArgs.Empty})
            Assert.Null(GlobalState.PanelForms(id))
            Assert.Equal(0, main.CurrentsList.Items.Count)
            ' Closing clears the PanelForms slot and empties the Currents list, while the id stays
            ' at the head of Recent.
            Assert.Equal(id, CInt(main.RecentList.Items(0).Tag))

            ' The first button of the Recent drop-down.
            main.RecentButton.SelectedIndex = 0
            MenuActions.SelectRecentItem(main.RecentButton, EventArgs.Empty)
            Assert.NotNull(GlobalState.PanelForms(id))
            ' Opened is 1 again after the reopen, not 2, so the count does not build up across a
            ' close and a reopen.
            Assert.Equal(1, GlobalState.ProcedureStates(id).Opened)
        Finally
            GlobalState.Settings.SuppressShow = True
            If GlobalState.PanelForms(id) IsNot Nothing Then GlobalState.PanelForms(id).Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FavoritesWindowAddsAndRemovesAndTheFavoritesButtonOpens()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        Dim editor As New FavoritesFrm()
        Try
            ' Favorites are reset before the editor is shown, so it starts from an empty list; the
            ' Finally resets them again for other tests.
            GlobalState.FavoriteItems = Nothing
            editor.Show()
            ' DetailList holds titles, so the title locates the entry; the entry at first + 1 must
            ' exist for the first Add.
            Dim first As Integer = editor.DetailList.Items.IndexOf(GlobalState.Procedures(id).Title)
            editor.DetailList.SelectedIndex = first + 1
            editor.PrimaryButton.PerformClick()
            editor.DetailList.SelectedIndex = first
            editor.PrimaryButton.PerformClick()
            ' Remove the first entry: the second stays, with its own id.
            editor.FavoritesList.SelectedIndex = 0
            editor.RemoveButton.PerformClick()
            editor.CloseButton.PerformClick()
            ' The two adds produce the list {other, id}. Removing index 0 leaves a Nothing in that
            ' slot instead of shortening the array, so id keeps its position.
            Assert.Equal({Nothing, CStr(id)}, GlobalState.FavoriteItems)

            GetType(PASSFrm).GetMethod("RefreshProcedureLists", Flags).Invoke(main, New Object() {main.FavoritesButton, EventArgs.Empty})
            ' Index 0 opens id's window, so the empty slot in FavoriteItems produces no drop-down
            ' entry ahead of it.
            main.FavoritesButton.SelectedIndex = 0
            MenuActions.SelectFavoriteItem(main.FavoritesButton, EventArgs.Empty)
            Assert.NotNull(GlobalState.PanelForms(id))
        Finally
            GlobalState.FavoriteItems = Nothing
            editor.Dispose()
            If GlobalState.PanelForms(id) IsNot Nothing Then GlobalState.PanelForms(id).Dispose()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ModeComboShowsTheFavoritesAndRecordsTheMode()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        Try
            ' This has the same shape the favorites editor leaves behind: an empty first slot,
            ' then the id as text.
            GlobalState.FavoriteItems = {Nothing, CStr(id)}

            ' Setting SelectedItem alone raises the combo's change handling, which refills the
            ' tree with only the favorite procedures.
            main.ModeComboBox.SelectedItem = "Favorites"

            Assert.Equal({"Frame " & id}, main.ProcedureTree.Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)).ToArray())
            ' LicenseState.ApplyMode records Favorites as mode CHV(2).
            Assert.Equal(ConstantTable2.ConstantHashValue(2), GlobalState.ajvz.State.LastMode)
        Finally
            GlobalState.FavoriteItems = Nothing
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TheCommandBarAndCategoryStripButtonsLieInsideTheirStrips()
        Dim main As PASSFrm = StartMainWindow()
        Try
            For Each strip As Control In New Control() {main.PanelOne, main.DetailPanel}
                For Each item As ButtonBase In strip.Controls.OfType(Of ButtonBase)()
                    ' Right is Left + Width, so a button 80 wide at Left 500 fits only if the
                    ' client width is at least 580. The message names the button and its bounds
                    ' when it does not fit.
                    Assert.True(item.Left >= 0 AndAlso item.Right <= strip.ClientSize.Width, item.Name & " " & item.Bounds.ToString())
                Next
            Next
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TheProcedureWindowsFileRecentListsTheProceduresOpened()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        Try
            ClickNode(main, main.ProcedureTree.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) CStr(n.Tag) = "Frame " & id))
            Dim window As PanelFrm = GlobalState.PanelForms(id)
            ' The File menu's DropDownOpening handler.
            GetType(PanelFrm).GetMethod("OnProcedureListsOpening", Flags).Invoke(window, New Object() {window.FileMenu, EventArgs.Empty})
            ' The newest first (other tests of this run may have opened others before).
            Assert.Equal("s3091044", window.RecentMenuItem.DropDownItems(0).Text)
            Assert.Equal(id, CInt(window.RecentMenuItem.DropDownItems(0).Tag))
        Finally
            If GlobalState.PanelForms(ConstantTable2.ConstantHashValue(55)) IsNot Nothing Then GlobalState.PanelForms(ConstantTable2.ConstantHashValue(55)).Dispose()
            main.Dispose()
        End Try
    End Sub

End Class
