Imports System.Reflection
Imports PASS_2025

''' <summary>
''' A fault found by use where two pieces of the main window meet: the navigator's lists and the
''' tree's click on the node it selected.
''' </summary>
Public Class QaSeamTests

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Private Shared Function StartMainWindow() As PASSFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        Dim main As New PASSFrm()
        ProgramUnderTest.LoadWindow(main)
        Return main
    End Function

    ''' <summary>
    ''' Under Mono the first click on the top node selects it without ByMouse, so AfterSelect leaves
    ''' it; the click itself, on the node now selected, opens the procedure.
    ''' </summary>
    <Fact>
    Public Sub AClickOnTheSelectedTopProcedureNodeOpensIt()
        Dim main As PASSFrm = StartMainWindow()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Try
            FormNavigator.OpenPanelForm(id)
            ' Opened once, so Recent lists it; then gone again.
            GlobalState.ProcForms(id).Dispose()
            GlobalState.ProcForms(id) = Nothing
            GlobalState.ProcedureStates(id).Opened = 0
            main.Menu_Window_Recent.PerformClick()
            Dim top As TreeNode = main.ProcedureTree.Nodes(0)
            main.ProcedureTree.SelectedNode = top
            GetType(TreeView).GetMethod("OnNodeMouseClick", Flags).Invoke(main.ProcedureTree, New Object() {New TreeNodeMouseClickEventArgs(top, MouseButtons.Left, 1, 0, 0)})
            Assert.NotNull(GlobalState.ProcForms(id))
        Finally
            If GlobalState.ProcForms(id) IsNot Nothing Then GlobalState.ProcForms(id).Close()
            main.Dispose()
        End Try
    End Sub

End Class
