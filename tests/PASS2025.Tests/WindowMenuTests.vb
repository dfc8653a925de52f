Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The main window's Window and View menus as its Load wires them, from the start behind
''' the licence gate: Recent Commands, the saved outputs and the program zoom.
''' </summary>
Public Class WindowMenuTests

    ''' <summary>
    ''' Runs the start up behind the licence gate, creates the output windows and loads a new main
    ''' window so its Load wiring is in place; the caller owns the returned window and must dispose
    ''' it.
    ''' </summary>
    Private Shared Function StartMainWindow() As PASSFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        Dim main As New PASSFrm()
        ProgramUnderTest.LoadWindow(main)
        Return main
    End Function

    ''' <summary>
    ''' ShowDropDown raises the menu's drop-down opening events, so whatever those handlers set on
    ''' the items (Enabled, Checked) is current when the test reads it; hiding it again keeps the
    ''' menu closed.
    ''' </summary>
    Private Shared Sub OpenMenu(ByVal menu As ToolStripMenuItem)
        menu.ShowDropDown()
        menu.HideDropDown()
    End Sub

    <Fact>
    Public Sub RecentCommandsListsTheProcedureOpenedThisSession()
        Dim main As PASSFrm = StartMainWindow()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Try
            FormNavigator.OpenPanelForm(id)
            main.Menu_Window_Recent.PerformClick()
            ' The tree is read by node Tag, so the opened procedure's node is expected first with
            ' a tag of "Frame " and the id, e.g. "Frame 7" for id 7.
            Dim tags As List(Of String) = main.ProcedureTree.Nodes.Cast(Of TreeNode)().Select(Function(n) CStr(n.Tag)).ToList()
            Assert.Equal("Frame " & id.ToString, tags.First())
            Assert.Equal("Recent Commands", CStr(main.ModeComboBox.SelectedItem))
        Finally
            ' Closed only if the window was created, so a failed open does not throw again during
            ' cleanup.
            If GlobalState.ProcForms(id) IsNot Nothing Then GlobalState.ProcForms(id).Close()
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OutputSavedItemShowsItsSlotsWindowAndIsOffWhileTheSlotIsEmpty()
        Dim main As PASSFrm = StartMainWindow()
        Dim saved As New OutputFrm
        Try
            ' ReDim gives six slots, 0 to 5; slot 3 gets the saved window while slot 1 stays
            ' Nothing, which is why its menu item should be disabled.
            ReDim GlobalState.OutputForms(5)
            GlobalState.OutputForms(3) = saved
            OpenMenu(main.TopMenuItemSecond)
            Assert.False(main.Menu_Window_OutputSaved1.Enabled)
            Assert.True(main.Menu_Window_OutputSaved3.Enabled)
            main.Menu_Window_OutputSaved3.PerformClick()
            Assert.True(saved.Visible)
        Finally
            saved.Dispose()
            ' Cleared so later tests start with no saved outputs.
            GlobalState.OutputForms = Nothing
            main.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' 150 % is the zoom list's entry 2: the program zoom becomes 150 / 100. The control library
    ''' takes its zoom once, so its state is put back for the tests that follow.
    ''' </summary>
    <Fact>
    Public Sub Zoom150BecomesTheProgramZoom()
        Dim main As PASSFrm = StartMainWindow()
        Dim library As Type = GetType(GALVITRO.GlobalsValues)
        Dim fields() As FieldInfo = {"NeedsDPIScaling", "ScaleFactorXZoom", "ScaleFactorYZoom", "GloZoom"}.Select(Function(n) library.GetField(n, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static)).ToArray()
        ' Snapshot of the four library values taken before the click, so the Finally block can
        ' write them back.
        Dim kept() As Object = fields.Select(Function(f) f.GetValue(Nothing)).ToArray()
        Try
            main.ExtraMenuItemFour.PerformClick()
            Assert.Equal(2, GlobalState.ZoomIndex)
            ' Compared to three decimal places: 150 / 100 is 1.5.
            Assert.Equal(150.0 / 100.0, MeasureHelper.Zoom, 3)
            OpenMenu(main.Menu_View)
            Assert.True(main.ExtraMenuItemFour.Checked)
            Assert.False(main.ExtraMenuItemThree.Checked)
        Finally
            ' Zoom entry 0 is applied before the library fields are restored, so those restored
            ' values are what remains.
            LayoutMetrics.ApplyZoomEntry(0)
            For i As Integer = 0 To fields.Length - 1
                fields(i).SetValue(Nothing, kept(i))
            Next
            ' Clearing this flag lets the next test's main window set the library zoom again.
            GetType(MeasureHelper).GetField("_libraryZoomSet", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
            main.Dispose()
        End Try
    End Sub

End Class
