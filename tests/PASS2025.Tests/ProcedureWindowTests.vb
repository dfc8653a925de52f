Imports System.IO
Imports PASS_2025

''' <summary>
''' The procedure window's toolbar and menus, behind the licence gate as the program
''' runs them for an unlicensed installation. File > Export writes the typed values to the file
''' the user names in the save dialog, New puts the rows back to empty, and Open loads the file
''' named in the open dialog back into the rows.
''' </summary>
Public Class ProcedureWindowTests

    ''' <summary>The start up to the licence gate and the output windows, then the procedure window.</summary>
    Private Shared Function OpenProcedure(ByVal id As Integer) As PanelFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        FormNavigator.OpenPanelForm(id)
        ProcedureDispatch.ShowNotices = False
        ProcedureDispatch.LastNotice = Nothing
        Return GlobalState.PanelForms(id)
    End Function

    ''' <summary>
    ''' Answers the next dialog as a user does: fileName, when given, is typed into the box that has
    ''' the focus when it opens (a file dialog's name box) and Enter pressed.
    ''' </summary>
    Private Shared Function AnswerNextDialog(ByVal owner As Form, ByVal fileName As String) As Timer
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Form.ActiveForm
                For Each open As Form In Application.OpenForms
                    If open.Modal AndAlso open IsNot owner Then dialog = open
                Next
                If dialog Is Nothing OrElse Not dialog.Modal OrElse dialog.ActiveControl Is Nothing Then Return
                timer.Stop()
                If fileName IsNot Nothing Then dialog.ActiveControl.Text = fileName
                dialog.AcceptButton.PerformClick()
            End Sub
        timer.Start()
        Return timer
    End Function

    <Fact>
    Public Sub SettingsSavedThroughExportComeBackThroughOpen()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim form As PanelFrm = OpenProcedure(id)
        Dim fileName As String = Path.Combine(Path.GetTempPath(), "ProcedureWindowTests_" & Guid.NewGuid().ToString("N"))
        Dim answer As Timer = Nothing
        Try
            ' A button clicks only when the user can reach it: the window is on screen.
            form.Show()
            Dim row As Integer = Array.FindIndex(form.Textbox1, Function(box) box IsNot Nothing AndAlso box.Enabled)
            Assert.True(row > 0)
            form.Textbox1(row).Text = "0.05 0.1"

            answer = AnswerNextDialog(form, fileName)
            form.ExportMenu.PerformClick()
            Assert.True(File.Exists(fileName))

            form.NewButton.PerformClick()
            Assert.Equal("", form.Textbox1(row).Text)
            Assert.Equal("", CStr(form.PanelObjects(row).ValueArray(0)))

            answer.Dispose()
            answer = AnswerNextDialog(form, fileName)
            form.OpenButton.PerformClick()
            Assert.Equal("0.05 0.1", form.Textbox1(row).Text)
            Assert.Equal("0.05 0.1", CStr(form.PanelObjects(row).ValueArray(0)))
        Finally
            If answer IsNot Nothing Then answer.Dispose()
            form.Dispose()
            File.Delete(fileName)
        End Try
    End Sub

    <Fact>
    Public Sub CalculateButtonRunsTheProcedure()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim form As PanelFrm = OpenProcedure(id)
        Try
            form.Show()
            form.RunButton.PerformClick()
            Assert.NotNull(ProcedureDispatch.LastNotice)
            Assert.Contains("Procedure id: " & id, ProcedureDispatch.LastNotice)
            Assert.Equal(0, GlobalState.ProcessingState)
        Finally
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ToolsSpreadsheetOpensTheSpreadsheet()
        Dim form As PanelFrm = OpenProcedure(ConstantTable2.ConstantHashValue(55))
        Try
            form.Menu_Tools_Spreadsheet.PerformClick()
            Dim sheet As SpreadsheetFrm = FormRegistry.AppState.SpreadsheetForm
            Assert.True(sheet.Visible)
            sheet.Close()
        Finally
            form.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Help > Load Example lists the files of the program's Settings folder that begin with the
    ''' procedure id; OK loads the chosen one into the rows and runs the procedure.
    ''' </summary>
    <Fact>
    Public Sub LoadExampleLoadsTheChosenFileAndRunsIt()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim form As PanelFrm = OpenProcedure(id)
        Dim programFolder As String = GlobalState.ProgramFolder
        Dim folder As String = Path.Combine(Path.GetTempPath(), "ProcedureWindowTests_" & Guid.NewGuid().ToString("N"))
        Dim answer As Timer = Nothing
        Try
            form.Show()
            Dim row As Integer = Array.FindIndex(form.Textbox1, Function(box) box IsNot Nothing AndAlso box.Enabled)
            Dim fields() As PassStructures.PanelObjType = CType(form.PanelObjects.Clone(), PassStructures.PanelObjType())
            fields(row).ValueArray = New Object() {"0.8 0.9"}
            Dim status As Integer = -1
            PanelLayoutHelper.SaveSettingsFile(status, 2, Path.Combine(folder, "Settings", id & " Example"), form.NumFields, fields, id)
            Assert.Equal(0, status)
            GlobalState.ProgramFolder = folder

            answer = AnswerNextDialog(form, Nothing)
            form.Menu_Help_LoadExample.PerformClick()

            Assert.Equal("0.8 0.9", form.Textbox1(row).Text)
            Assert.Contains("Procedure id: " & id, ProcedureDispatch.LastNotice)
        Finally
            If answer IsNot Nothing Then answer.Dispose()
            GlobalState.ProgramFolder = programFolder
            form.Dispose()
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

End Class
