''' <summary>
''' The macro window's handlers that its constructor attaches and the list helpers its code
''' calls. A macro is a file in GlobalState.AppSettings.MacroFolder, named as DeleteButton_Click
''' names it (folder, separator, name, extension, the two strings of the table that code reads).
''' </summary>
Partial Public Class MacroFrm

    ''' <summary>
    ''' The procedure window the macro is recorded from (its Tools > Macros > Home opens this
    ''' window through OpenFor); Nothing when the window was opened from the main window.
    ''' </summary>
    Friend MacroPanel As PanelFrm

    ''' <summary>The macro window for the procedure window panel: Save records its settings.</summary>
    Friend Shared Sub OpenFor(ByVal panel As PanelFrm)
        FormRegistry.AppState.MacroFrm.MacroPanel = panel
        FormNavigator.OpenPanelForm(1)
    End Sub

    ''' <summary>
    ''' Plays macro name: the procedure window its settings belong to is opened, the settings are
    ''' loaded into it (PanelFrm.LoadMacro) and its calculation runs. False when there is no such
    ''' macro or it holds no procedure's settings.
    ''' </summary>
    Friend Shared Function PlayMacro(ByVal name As String) As Boolean
        Dim file_name As String = MacroPath(Trim(name))
        If Len(Trim(name)) = 0 OrElse Not FileAndDialogHelper.FileExists(file_name) Then Return False
        Dim procId As Integer = PanelLayoutHelper.SettingsProcId(file_name)
        If procId <= 0 OrElse procId > GlobalState.ProcedureCount Then Return False
        FormNavigator.OpenPanelForm(procId)
        Dim panel As PanelFrm = GlobalState.PanelForms(procId)
        If panel Is Nothing Then Return False
        GlobalState.AppSettings.MacroFileName = Trim(name)
        GlobalState.AppSettings.MacroLoadPath = file_name
        GlobalState.AppSettings.MacroActive = 1
        panel.LoadMacro()
        panel.RunProcedure()
        GlobalState.AppSettings.MacroActive = 0
        Return True
    End Function

    ''' <summary>Tools > Macros > Play: plays the current macro, or opens the macro window to pick one.</summary>
    Friend Shared Sub PlayCurrentMacro()
        If Not PlayMacro(GlobalState.AppSettings.MacroFileName) Then FormNavigator.OpenPanelForm(1)
    End Sub

    ''' <summary>The file that holds macro name.</summary>
    Private Shared Function MacroPath(ByVal name As String) As String
        Return GlobalState.AppSettings.MacroFolder & StringTable.GetString(3555029) & name & StringTable.GetString(3555031)
    End Function

    ''' <summary>
    ''' Remembers the macro name the window opened with (FormClosing puts it back on a close with
    ''' no reason), shows it, sets the caption and lists the macros.
    ''' </summary>
    Private Sub MacroFrm_Load(ByVal sender As Object, ByVal e As EventArgs)
        close_file_name = GlobalState.AppSettings.MacroFileName
        sel_idx = -1
        update_title()
        load_list()
        NameTextBox.Text = Trim(GlobalState.AppSettings.MacroFileName)
        check_name(NameTextBox.Text)
    End Sub

    ''' <summary>
    ''' Lists the macros by name, sorted: the files named as MacroPath names them (the part
    ''' between the folder with its separator and the extension); macro_index keeps the full
    ''' paths in the same order. The entry of the current name stays selected.
    ''' </summary>
    Private Sub load_list()
        Dim head As String = MacroPath("")
        Dim extension As String = StringTable.GetString(3555031)
        head = head.Substring(0, head.Length - extension.Length)
        Dim folder As String = System.IO.Path.GetDirectoryName(MacroPath("x"))
        Dim names As New List(Of String)
        Dim paths As New List(Of String)
        If Not String.IsNullOrEmpty(GlobalState.AppSettings.MacroFolder) AndAlso System.IO.Directory.Exists(folder) Then
            Dim files() As String = System.IO.Directory.GetFiles(folder)
            Array.Sort(files, StringComparer.OrdinalIgnoreCase)
            For Each path As String In files
                If path.Length > head.Length + extension.Length AndAlso path.StartsWith(head, StringComparison.OrdinalIgnoreCase) AndAlso path.EndsWith(extension, StringComparison.OrdinalIgnoreCase) Then
                    names.Add(path.Substring(head.Length, path.Length - head.Length - extension.Length))
                    paths.Add(path)
                End If
            Next
        End If
        macro_index = paths.ToArray()
        PageListBox.BeginUpdate()
        PageListBox.Items.Clear()
        For Each name As String In names
            PageListBox.Items.Add(name)
        Next
        PageListBox.EndUpdate()
        CountLabel.Text = CStr(names.Count)
        sel_idx = names.IndexOf(Trim(GlobalState.AppSettings.MacroFileName))
        If sel_idx >= 0 Then PageListBox.SelectedIndex = sel_idx
    End Sub

    ''' <summary>Clears the list selection and the remembered position.</summary>
    Private Sub reset_list()
        sel_idx = -1
        PageListBox.ClearSelected()
        load_list()
    End Sub

    ''' <summary>
    ''' Enables the buttons for name: saving needs a name, running and opening an existing file,
    ''' and the list shows the file when it exists.
    ''' </summary>
    Private Sub check_name(ByVal name As String)
        Dim hasName As Boolean = Len(Trim(name)) > 0
        Dim exists As Boolean = hasName AndAlso FileAndDialogHelper.FileExists(MacroPath(Trim(name)))
        SaveButton.Enabled = hasName
        RunButton.Enabled = exists
        OpenButton.Enabled = exists
        DeleteButton.Enabled = exists
        InsertButton.Enabled = exists
    End Sub

    ''' <summary>
    ''' Saves macro NameTextBox and lists it: opened from a procedure window, its settings
    ''' (PanelFrm.MacroSaveSettingsFile); otherwise the recorded commands (MacroCommands,
    ''' MacroCommandCount of them), one command a line.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim name As String = Trim(NameTextBox.Text)
        If name = "" Then Return
        If MacroPanel IsNot Nothing AndAlso Not MacroPanel.IsDisposed Then
            GlobalState.AppSettings.MacroSaveFolder = System.IO.Path.GetDirectoryName(MacroPath(name))
            GlobalState.AppSettings.MacroSaveName = System.IO.Path.GetFileName(MacroPath(name))
            MacroPanel.MacroSaveSettingsFile()
            GlobalState.AppSettings.MacroFileName = name
            load_list()
            check_name(name)
            Return
        End If
        Dim lines As New List(Of String)
        Dim commands() As String = GlobalState.AppSettings.MacroCommands
        If commands IsNot Nothing Then
            For index As Integer = 0 To Math.Min(GlobalState.AppSettings.MacroCommandCount, commands.Length) - 1
                lines.Add(commands(index))
            Next
        End If
        Try
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(MacroPath(name)))
            System.IO.File.WriteAllLines(MacroPath(name), lines.ToArray())
        Catch ex As Exception
            MessageBoxHelper.ShowMessageWithIcon(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        GlobalState.AppSettings.MacroFileName = name
        load_list()
        check_name(name)
    End Sub

    ''' <summary>Chooses a macro file anywhere; its name becomes the current macro.</summary>
    Private Sub OpenButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using dialog As New OpenFileDialog
            dialog.InitialDirectory = GlobalState.AppSettings.MacroFolder
            dialog.Filter = "*" & StringTable.GetString(3555031) & "|*" & StringTable.GetString(3555031)
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                NameTextBox.Text = System.IO.Path.GetFileNameWithoutExtension(dialog.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs the current macro: the window closes with OK and the macro plays (PlayMacro).
    ''' </summary>
    Private Sub RunButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim name As String = Trim(NameTextBox.Text)
        If name = "" OrElse Not FileAndDialogHelper.FileExists(MacroPath(name)) Then Return
        GlobalState.AppSettings.MacroFileName = name
        close_file_name = name
        DialogResult = DialogResult.OK
        Close()
        PlayMacro(name)
    End Sub

    ''' <summary>Clears the name box (its handler clears MacroFileName) and the list selection.</summary>
    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        NameTextBox.Text = ""
        reset_list()
    End Sub

    ''' <summary>Enter in the name box runs the macro, Escape closes the window.</summary>
    Private Sub NameTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            RunButton.PerformClick()
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            CancelButton.PerformClick()
        End If
    End Sub

End Class
