' A dialog for managing named macro files. The name box feeds
' GlobalState.AppSettings.MacroFileName, a list reloaded on every activation supplies names, and
' the buttons open, recycle or clear macros through helper classes. Each name edit has eight table
' strings removed before it is stored and checked, and some buttons call that handler again to
' resync after changing state. Several handlers set MacroActive to 0, and a user close also calls
' ReservedHook and writes close_file_name back as the file name. The caption follows MacroFlag.
Partial Public Class MacroFrm
    Dim close_file_name As String
    Dim sel_idx As Integer
    Dim macro_index() As String

    Public Sub New()
        InitializeComponent()
        ' These five handlers are attached here, while the others use Handles clauses.
        AddHandler Me.Load, AddressOf MacroFrm_Load
        AddHandler SaveButton.Click, AddressOf SaveButton_Click
        AddHandler OpenButton.Click, AddressOf OpenButton_Click
        AddHandler RunButton.Click, AddressOf RunButton_Click
        AddHandler ClearButton.Click, AddressOf ClearButton_Click
        AddHandler NameTextBox.KeyPress, AddressOf NameTextBox_KeyPress
    End Sub

    Private Sub MacroFrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close (close box or Close) restores the macro state; system and owner
        ' closes skip it.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalState.AppSettings.MacroActive = 0
            PanelDataHelper.ReservedHook()
            GlobalState.AppSettings.MacroFileName = close_file_name
        End If
    End Sub

    Private Sub MacroFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        update_title()
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        GlobalState.AppSettings.MacroActive = 0
        PanelDataHelper.ReservedHook()
        GlobalState.AppSettings.MacroCommandCount = 0
        ' The new array is sized from the same table entry that update_title compares MacroFlag
        ' against.
        GlobalState.AppSettings.MacroCommands = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        update_title()
        GlobalState.AppSettings.MacroFlag = 0
        reset_list()
        ' Calling the TextChanged handler directly re-strips the current name, stores it and
        ' reruns check_name after the list reset.
        NameTextBox_TextChanged(NameTextBox, New EventArgs())
    End Sub

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        Dim file_name As String
        GlobalState.AppSettings.MacroActive = 0
        file_name = Trim(GlobalState.AppSettings.MacroFileName)
        ' A blank or whitespace-only name does nothing, and a path that does not exist is not
        ' opened.
        If Len(file_name) > 0 Then
            file_name = GlobalState.AppSettings.MacroFolder & StringTable.GetString(3555029) & file_name & StringTable.GetString(3555031)
            If FileAndDialogHelper.FileExists(file_name) Then
                PanelDataHelper.OpenMacroFile(file_name)
            End If
        End If
    End Sub

    Private Sub InsertButton_Click(sender As Object, e As EventArgs) Handles InsertButton.Click
        Dim file_name As String
        GlobalState.AppSettings.MacroActive = 0
        file_name = Trim(GlobalState.AppSettings.MacroFileName)
        If Len(file_name) > 0 Then
            ' Named as Save names it (the table's two strings for the same separator and extension).
            file_name = MacroPath(file_name)
            If FileAndDialogHelper.FileExists(file_name) Then
                FileAndDialogHelper.DeleteFileToRecycleBin(file_name)
                ' Clearing the box raises TextChanged, which also resets the stored name. The call
                ' after this block runs again whether or not a file was deleted.
                NameTextBox.Text = ""
                GlobalState.AppSettings.MacroFileName = ""
                load_list()
            End If
        End If
        NameTextBox_TextChanged(NameTextBox, New EventArgs())
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        WindowMessenger.SendText(StringTable.GetString(3555155), 0)
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' A programmatic Close reports UserClosing, so FormClosing has already done these two
        ' steps before they run again here.
        Close()
        GlobalState.AppSettings.MacroActive = 0
        PanelDataHelper.ReservedHook()
    End Sub

    Private Sub PageListBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PageListBox.SelectedIndexChanged
        ' The index is -1 when nothing is selected. Copying the item into the box triggers the
        ' name cleanup through TextChanged.
        If PageListBox.SelectedIndex > -1 Then
            NameTextBox.Text = PageListBox.Items(PageListBox.SelectedIndex).ToString()
        End If
    End Sub

    Private Sub PageListBox_DoubleClick(sender As Object, e As EventArgs) Handles PageListBox.DoubleClick
        RunButton.PerformClick()
    End Sub

    Private Sub NameTextBox_TextChanged(sender As Object, e As EventArgs) Handles NameTextBox.TextChanged
        Dim name_text As String = NameTextBox.Text
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555262))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555260))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555136))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555138))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555142))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555140))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555258))
        TextFormatter.RemoveAll(name_text, StringTable.GetString(3555256))
        ' Writing the text back raises TextChanged again only if it changed, so the handler
        ' settles once nothing more is removed.
        NameTextBox.Text = name_text
        GlobalState.AppSettings.MacroFileName = name_text
        check_name(name_text)
    End Sub

    Private Sub update_title()
        ' A MacroFlag value matching neither case leaves the caption unchanged.
        Select Case GlobalState.AppSettings.MacroFlag
            Case 0
                MeasureHelper.SetCaption(Me, StringTable.GetString(3555307))
            Case ConstantTable2.ConstantHashValue(1)
                MeasureHelper.SetCaption(Me, StringTable.GetString(3555288))
        End Select
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so the list is reloaded on every return to
    ''' it.
    ''' </summary>
    Private Sub pri_load() Handles Me.Activated
        load_list()
    End Sub

    Private Sub PageListBox_KeyUp(sender As Object, e As KeyEventArgs) Handles PageListBox.KeyUp
        ' Releasing the key that matches this table value in the list has the same effect as
        ' clicking InsertButton, which recycles the named file.
        If CInt(e.KeyCode) = ConstantTable2.ConstantHashValue(109) Then InsertButton.PerformClick()
    End Sub
End Class
