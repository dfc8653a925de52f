Imports System.IO
Imports PASS_2025

''' <summary>
''' The report window's File menu and toolbar, from the program's start behind the licence
''' gate (as ProcedureRunTests starts it) to the report window as Window > Output brings it up. The
''' file dialogs are answered as a user answers them: the path typed into the dialog's file-name box
''' and its Save/Open button pressed (the program runs under Mono, whose file dialogs are forms).
''' </summary>
Public Class ReportFileTests

    Private Shared Function OpenReportWindow() As OutputFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        MenuBinder.ShowFirstOutput()
        Application.DoEvents()
        Return GlobalState.OutputForm
    End Function

    ''' <summary>
    ''' Runs answer on the next modal form that opens (polled while the modal loop runs); a form that
    ''' answer does not take within five seconds is closed so that the test fails rather than hangs.
    ''' </summary>
    Private Shared Sub OnNextModalForm(ByVal answer As Func(Of Form, Boolean))
        Dim ticks As Integer = 0
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   For i As Integer = 0 To Application.OpenForms.Count - 1
                                       Dim f As Form = Application.OpenForms(i)
                                       If Not f.Modal Then Continue For
                                       If answer(f) OrElse ticks > 50 Then
                                           timer.Stop()
                                           If f.Visible Then f.Close()
                                           Return
                                       End If
                                   Next
                                   If ticks > 50 Then timer.Stop()
                               End Sub
        timer.Start()
    End Sub

    Private Shared Sub AnswerFileDialog(ByVal path As String)
        OnNextModalForm(Function(f)
                            Dim nameBox As ComboBox = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("(*."))
                            Dim okButton As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                            If nameBox Is Nothing OrElse okButton Is Nothing Then Return False
                            nameBox.Text = path
                            okButton.PerformClick()
                            Return True
                        End Function)
    End Sub

    Private Shared Function FileMenuItem(ByVal frm As OutputFrm, ByVal name As String) As ToolStripMenuItem
        Dim fileMenu As ToolStripMenuItem = CType(frm.MainMenuStrip.Items("FileMenu"), ToolStripMenuItem)
        If name = "FileMenu" Then Return fileMenu
        Return CType(fileMenu.DropDownItems(name), ToolStripMenuItem)
    End Function

    <Fact>
    Public Sub ReportIsSavedClearedOpenedAndExportedThroughTheFileMenu()
        Dim saved As String = Path.Combine(Path.GetTempPath(), "ReportFileTests_" & Guid.NewGuid().ToString("N") & ".rtf")
        Dim exported As String = Path.ChangeExtension(saved, ".txt")
        Dim frm As OutputFrm = OpenReportWindow()
        Try
            frm.WriteNewLineColor(1, "Power Analysis Report", Color.DarkBlue, True)
            frm.WritePageBreak()
            frm.WriteNewLineColor(1, "N" & vbTab & "Power", Color.Black, False)
            frm.WritePageBreak()
            Dim written As String = frm.textControl1.Text

            ' Opening the File menu fills its recent-files list (it threw before the window had its handler).
            Dim fileMenu As ToolStripMenuItem = FileMenuItem(frm, "FileMenu")
            fileMenu.ShowDropDown()
            fileMenu.HideDropDown()

            AnswerFileDialog(saved)
            FileMenuItem(frm, "SaveItem").PerformClick()
            Assert.True(File.Exists(saved))
            Assert.StartsWith("{\rtf", File.ReadAllText(saved))
            Assert.EndsWith(" - " & Path.GetFileName(saved), frm.Text)

            FileMenuItem(frm, "NewItem").PerformClick()
            Assert.Equal("", frm.textControl1.Text)

            AnswerFileDialog(saved)
            FileMenuItem(frm, "OpenItem").PerformClick()
            Assert.Equal(written, frm.textControl1.Text)

            ' The saved report heads the File menu's recent files.
            fileMenu.ShowDropDown()
            Dim recent As ToolStripMenuItem = FileMenuItem(frm, "MainMenuItem")
            fileMenu.HideDropDown()
            Assert.True(recent.Enabled)
            Assert.Equal(saved, CStr(recent.DropDownItems(0).Tag))

            ' Export writes the report as plain text and leaves the window on its saved file.
            AnswerFileDialog(exported)
            CType(frm.Controls.Find("ExportButton", True).Single(), Button).PerformClick()
            Assert.Equal("Power Analysis Report" & vbCrLf & "N" & vbTab & "Power" & vbCrLf, File.ReadAllText(exported))
            Assert.EndsWith(" - " & Path.GetFileName(saved), frm.Text)
        Finally
            frm.Dispose()
            GlobalState.DocumentView.Dispose()
            File.Delete(saved)
            File.Delete(exported)
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsEveryPage()
        Dim frm As OutputFrm = OpenReportWindow()
        Try
            For row As Integer = 1 To 70
                frm.WriteNewLineColor(1, "Row " & row, Color.Black, False)
                frm.WritePageBreak()
            Next
            Dim shown As Integer = -1
            OnNextModalForm(Function(f)
                                Dim pagePanel As FlowLayoutPanel = f.Controls.OfType(Of FlowLayoutPanel)().FirstOrDefault()
                                If pagePanel Is Nothing Then Return False
                                shown = pagePanel.Controls.OfType(Of PictureBox)().Count()
                                Return True
                            End Function)
            FileMenuItem(frm, "PrintPreviewItem").PerformClick()
            ' 70 lines of 10-point text and the page margins of a letter page: two pages.
            Assert.Equal(2, frm.textControl1.Pages)
            Assert.Equal(2, shown)
        Finally
            frm.Dispose()
            GlobalState.DocumentView.Dispose()
        End Try
    End Sub

End Class
