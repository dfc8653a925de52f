Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The Tools menu's jobs behind the licence gate as the program starts them: a macro
''' saved from a procedure window, listed, played and deleted; the installation validation tool's
''' list of files with their SHA-1 hashes and sizes; the menu items that open the randomization
''' procedure window and the installation tool.
''' </summary>
Public Class ToolsMenuJobsTests

    ''' <summary>The start up to the licence gate and the output windows (as ProcedureRunTests).</summary>
    Private Shared Sub StartBehindTheGate()
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        ProcedureDispatch.ShowNotices = False
        ProcedureDispatch.LastNotice = Nothing
    End Sub

    <Fact>
    Public Sub MacroSavedFromAProcedureWindowIsListedPlayedAndDeleted()
        StartBehindTheGate()
        Dim id As Integer = 6
        FormNavigator.OpenPanelForm(id)
        Dim panel As PanelFrm = GlobalState.PanelForms(id)
        Dim row As Integer = 1
        Try
            panel.PanelObjects(row).ValueArray = New Object() {"0.123"}
            MacroFrm.OpenFor(panel)
            Dim macros As MacroFrm = FormRegistry.AppState.MacroFrm
            macros.NameTextBox.Text = "macro trial"
            macros.SaveButton.PerformClick()
            Assert.Contains("macro trial", macros.PageListBox.Items.Cast(Of Object).Select(Function(item) item.ToString()))

            ' Played: the saved value comes back into the window and its Calculate runs.
            panel.PanelObjects(row).ValueArray = New Object() {"0.9"}
            macros.Close()
            Assert.True(MacroFrm.PlayMacro("macro trial"))
            Assert.Equal("0.123", CStr(panel.PanelObjects(row).ValueArray(0)))
            Assert.Contains("Procedure id: " & id, ProcedureDispatch.LastNotice)

            ' Deleted from the macro window's list.
            FormNavigator.OpenPanelForm(1)
            macros = FormRegistry.AppState.MacroFrm
            macros.PageListBox.SelectedItem = "macro trial"
            macros.InsertButton.PerformClick()
            Assert.DoesNotContain("macro trial", macros.PageListBox.Items.Cast(Of Object).Select(Function(item) item.ToString()))
            Assert.False(MacroFrm.PlayMacro("macro trial"))
            macros.Close()
        Finally
            panel.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub InstallationToolListsFilesWithTheirSha1AndSize()
        StartBehindTheGate()
        Dim folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "install-validation")
        System.IO.Directory.CreateDirectory(folder)
        System.IO.File.WriteAllText(System.IO.Path.Combine(folder, "abc.txt"), "abc")
        Using tool As New InstallValidationFrm()
            tool.PathTextBox.Text = folder
            Dim ok As Boolean = CBool(GetType(InstallValidationFrm).GetMethod("ValidateIt", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tool, Nothing))

            Assert.True(ok)
            ' SHA-1("abc") of FIPS 180-1's example, a9993e36...d89d, in Base64; 3 bytes.
            Dim expected As String = "abc.txt    qZk+NkcGgWq6PiVxeFDCbJzQ2J0=    3"
            Assert.Equal(New String() {expected}, System.IO.File.ReadAllLines(tool.ListFileName))
            Assert.Contains(expected, GlobalState.DocumentView.textControl1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ToolsMenuOpensTheRandomizationWindowAndTheInstallationTool()
        StartBehindTheGate()
        Dim id As Integer = 666 + ConstantTable2.ConstantHashValue(15)
        Using main As New PASSFrm()
            ProgramUnderTest.LoadWindow(main)

            main.Menu_Tools_RandomizationLists.PerformClick()
            main.Menu_Tools_InstallValidationTool.PerformClick()

            Dim panel As PanelFrm = GlobalState.PanelForms(id)
            Dim tool As InstallValidationFrm = Application.OpenForms.OfType(Of InstallValidationFrm)().FirstOrDefault()
            Try
                Assert.NotNull(panel)
                Assert.Equal(id, panel.ProcIdNum)
                Assert.Equal(1, GlobalState.ProcedureStates(id).Opened)
                Assert.NotNull(tool)
            Finally
                If panel IsNot Nothing Then panel.Dispose()
                If tool IsNot Nothing Then tool.Dispose()
            End Try
        End Using
    End Sub

End Class
