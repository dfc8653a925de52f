Imports System.Reflection
Imports PASS_2025

''' <summary>
''' Issue 25: the procedure catalogue that the start fills from the screen definitions, and the
''' main window's navigator that lists it and opens a procedure through the tree's own handler
''' (OnTreeNodeAction → FillCategoryWindow → FormNavigator.OpenPanelForm).
''' </summary>
Public Class CatalogueTests

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The start and the main window's Load (without the Shown start-up sequence).</summary>
    Private Shared Function StartMainWindow() As PASSFrm
        ProgramStart.Initialize()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        ' The default instance, as the application framework starts it and MenuActions reads it.
        Dim main As PASSFrm = FormRegistry.AppState.MainForm
        GetType(Form).GetMethod("OnLoad", Flags).Invoke(main, New Object() {EventArgs.Empty})
        Return main
    End Function

    ''' <summary>A mouse selection of a tree node, as the tree raises AfterSelect.</summary>
    Private Shared Sub ClickNode(ByVal main As PASSFrm, ByVal node As TreeNode)
        GetType(PASSFrm).GetMethod("OnTreeNodeAction", Flags).Invoke(main, New Object() {main.ProcedureTree, New TreeViewEventArgs(node, TreeViewAction.ByMouse)})
    End Sub

    <Fact>
    Public Sub TreeListsTheCatalogueAndANodeOpensItsProcedure()
        ' FormBuilder.BuildFormFields answers id CHV(55) with the title StringTable 3091044.
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim main As PASSFrm = StartMainWindow()
        Try
            Assert.Equal("s3091044", GlobalState.akec(id).Title)
            Assert.Same(GlobalState.akec, GlobalState.Procedures)
            ' No screen definition answers id 1 (the macros window) or the highest id.
            Assert.Null(GlobalState.akec(1).Title)
            Assert.Null(GlobalState.akec(GlobalState.ProcedureCount).Title)

            ' All procedures: one category node holding every catalogued procedure.
            Dim catalogued As Integer = GlobalState.akec.Count(Function(entry) Not String.IsNullOrEmpty(entry.Title))
            Assert.Equal(1, main.ProcedureTree.Nodes.Count)
            Dim category As TreeNode = main.ProcedureTree.Nodes(0)
            Assert.Equal(catalogued, category.Nodes.Count)
            Dim node As TreeNode = category.Nodes.Cast(Of TreeNode)().Single(Function(n) CStr(n.Tag) = "Frame " & id)
            Assert.Equal("s3091044", node.Text)

            ClickNode(main, node)

            Dim window As PanelFrm = GlobalState.PanelForms(id)
            Assert.NotNull(window)
            Assert.Equal("s3091044", window.Text)
            Assert.Equal(1, GlobalState.ProcedureStates(id).Opened)
        Finally
            If GlobalState.PanelForms(ConstantTable2.ConstantHashValue(55)) IsNot Nothing Then GlobalState.PanelForms(ConstantTable2.ConstantHashValue(55)).Dispose()
            main.Dispose()
        End Try
    End Sub

End Class
