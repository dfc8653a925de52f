' A procedure window keeps its parameter rows in PanelObjects and handles the menus, the toolbar
' and the row controls. Data moves in two directions. Edits go into PanelObjects, either through
' OnTextBoxChanged or through StoreAllRowValues, and PanelLayoutHelper writes them to settings
' files. Files go the other way: PanelLayoutHelper reads them into PanelObjects, and
' ShowFieldValues then redraws the controls. The macro and autosave entry points run only when
' certain GlobalState flags are zero. Most handlers read and write the shared tfilename, ProcIdNum
' and NumFields, so each load or save should run to completion before the next one starts.
Imports GALVITRO2

Partial Public Class PanelFrm
    Inherits System.Windows.Forms.Form

    Friend PanelObjects() As PassStructures.PanelObjType '' basic panel objects, windows and variables

    Private schemeSettings As PassStructures.ColorScheme
    Private highlightActiveTab As Boolean
    ''' <summary>
    ''' Passed to PanelLayoutHelper.ResetFieldValues when PanelResetStuff restores the rows.
    ''' </summary>
    Friend spreadsheetForm As SpreadsheetFrm
    Friend currentRow As Integer '' keeps track of which row we are working with
    Private enteredTextBoxIndex, mouseTextBoxIndex As Integer '' to sort out mouse events in textboxes
    Friend columnCount As Integer
    ''' <summary>
    ''' Indexed from 1 to columnCount, this maps a column number to its id; RestoreColumnOrder
    ''' matches requested ids against it.
    ''' </summary>
    Friend columnIds() As Integer
    ''' <summary>
    ''' Holds only the text of the combo box that changed last; earlier changes are overwritten.
    ''' </summary>
    Private comboText As String

    Public WithEvents Menu_Window_Assurance_Proc As ToolStripMenuItem
    Public WithEvents Menu_Window_MultiArm_Proc As ToolStripMenuItem

    Friend Sub EnsureProcIdListed()
        Dim index As Integer
        Dim found As Integer = 0
        ' Slot 0 of RegisteredProcIds holds a count, and ids start at slot 1. A ProcIdNum already present is
        ' not added twice.
        For index = 1 To GlobalState.RegisteredProcIds.Length - 1
            If ProcIdNum = GlobalState.RegisteredProcIds(index) Then
                found = 1
                Exit For
            End If
        Next
        If found = 0 Then
            ' ReDim Preserve grows the array by one slot and keeps the old values; for example,
            ' {2, 5, 9} becomes length 4, slot 3 receives ProcIdNum, and the count in slot 0 goes
            ' from 2 to 3.
            ReDim Preserve GlobalState.RegisteredProcIds(GlobalState.RegisteredProcIds.Length)
            GlobalState.RegisteredProcIds(GlobalState.RegisteredProcIds.Length - 1) = ProcIdNum
            GlobalState.RegisteredProcIds(0) = GlobalState.RegisteredProcIds(0) + 1
            ' Open forms are refreshed only when an id was actually added.
            FormReferenceHelper.RefreshOpenForms()
        End If
    End Sub

    Private Sub UpdateCheckedState(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bija.DropDownOpening
        ' Any nonzero AutoSaveFlag shows checked, while AutoSaveProcSettings saves only when AutoSaveFlag equals
        ' 1. The check is refreshed each time the menu opens.
        LanguageMenuItem.Checked = GlobalState.AutoSaveFlag <> 0
    End Sub

    Private Sub OnRunProcedureClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunButton.Click
        RunProcedure()
    End Sub

    ''' <summary>
    ''' Open: a settings file chosen by the user is loaded into the rows, which show its values; a
    ''' file that is not a settings file of this procedure changes nothing and is noted.
    ''' </summary>
    Private Sub OnOpenSettingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        Using dialog As New OpenFileDialog
            dialog.InitialDirectory = PanelLayoutHelper.SettingsFolder()
            ' Returning inside Using still disposes the dialog, and tfilename is left unchanged on
            ' cancel.
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            tfilename = dialog.FileName
        End Using
        If PanelLayoutHelper.ReadSettings(tfilename, NumFields, ProcIdNum, PanelObjects) Then
            PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
        Else
            RichTextFormatter.InsertTaggedText(RichTextBox_Notes, "Not a settings file of this procedure: " & tfilename & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Save (toolbar) and File > Export: the values of the rows, as typed, are written to a
    ''' settings file chosen by the user; the notes tell whether it was written.
    ''' </summary>
    Private Sub OnSaveSettingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click, ExportMenu.Click
        Dim saveStatus As Integer
        Using dialog As New SaveFileDialog
            dialog.InitialDirectory = PanelLayoutHelper.SettingsFolder()
            dialog.FileName = PanelLayoutHelper.CleanText(Me.Text)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            tfilename = dialog.FileName
        End Using
        ' The rows are copied into PanelObjects before the save, so values still being typed are
        ' included in the file.
        StoreAllRowValues()
        PanelLayoutHelper.SaveSettingsFile(saveStatus, 2, tfilename, NumFields, PanelObjects, ProcIdNum)
        ' A status of 0 is reported as saved; any other value is reported as not saved.
        RichTextFormatter.InsertTaggedText(RichTextBox_Notes, If(saveStatus = 0, "Settings saved: ", "Settings not saved: ") & tfilename & vbCrLf)
    End Sub

    Private Sub OnExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenu.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' File > Recent and the toolbar's Recent, Current and Favorites buttons show the window's
    ''' RecentList (the procedures opened this session, newest first), CurrentsList (the open
    ''' procedure windows) and FavoritesList, filled as the main window fills its own; an entry
    ''' opens its procedure or brings its window forward.
    ''' </summary>
    Private Sub OnProcedureListsOpening(ByVal sender As Object, ByVal e As EventArgs) Handles FileMenu.DropDownOpening, RecentButton.GetWindowReady, CurrentButton.GetWindowReady, FavoritesButton.GetWindowReady
        MenuActions.FillProcedureList(RecentList, RecentButton, GlobalState.Session.Usage.RecentProcedures())
        MenuActions.FillProcedureList(CurrentsList, CurrentButton, MenuActions.CurrentProcedures())
        MenuActions.FillProcedureList(FavoritesList, FavoritesButton, MenuActions.FavoriteProcedures())
        ' The Recent drop-down is reattached each time the lists are refilled, so File > Recent
        ' always shows the current list.
        RecentMenuItem.DropDown = RecentList
    End Sub

    Private Sub OnRecentButtonClicked(ByVal sender As Object, ByVal e As EventArgs) Handles RecentButton.ButtonClicked
        ' SelectedIndex selects the matching list entry, and PerformClick runs that entry's own
        ' handler. This relies on FillProcedureList putting the button's entries and the list
        ' items in the same order.
        RecentList.Items(RecentButton.SelectedIndex).PerformClick()
    End Sub

    Private Sub OnCurrentButtonClicked(ByVal sender As Object, ByVal e As EventArgs) Handles CurrentButton.ButtonClicked
        CurrentsList.Items(CurrentButton.SelectedIndex).PerformClick()
    End Sub

    Private Sub OnFavoritesButtonClicked(ByVal sender As Object, ByVal e As EventArgs) Handles FavoritesButton.ButtonClicked
        FavoritesList.Items(FavoritesButton.SelectedIndex).PerformClick()
    End Sub

    ''' <summary>Help > Load Example: the chosen example settings file is loaded and run.</summary>
    Private Sub OnLoadExampleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_LoadExample.Click
        Using chooser As New ExampleSettingsFilesFrm(ProcIdNum)
            ' ResultPath is used only when the chooser returns OK; SaveAndLoadProcedure both loads
            ' the file and runs it.
            If chooser.ShowDialog(Me) = DialogResult.OK Then SaveAndLoadProcedure(chooser.ResultPath)
        End Using
    End Sub

    Private Sub OnNavigateClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biln.Click, Menu_Help_GuideMe_Forward.Click
        ShowNextTab()
    End Sub

    ''' <summary>Guide Me > Start shows the first page of rows, Backward the page before the active one.</summary>
    Private Sub OnGuideStartClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_GuideMe_Start.Click
        ShowGuidePage(1)
    End Sub

    Private Sub OnGuideBackwardClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_GuideMe_Backward.Click
        ' Backward wraps around: from page 3 it goes to page 2, and from page 1 it goes to page
        ' NumTabs.
        ShowGuidePage(If(ActiveTabIndex > 1, ActiveTabIndex - 1, NumTabs))
    End Sub

    Private Sub ShowGuidePage(ByVal page As Integer)
        ' Pages start at 1 and stop at TabButton1's upper bound, so slot 0 is never used as a
        ' page, and a missing array does nothing.
        If TabButton1 Is Nothing OrElse page < 1 OrElse page > TabButton1.GetUpperBound(0) Then Return
        ' A left mouse-down is faked on the tab button so that the page is shown through the same
        ' handler as a real click.
        TabButton_MouseDown(TabButton1(page), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    Private Sub OnRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bilo.Click
        ShowStoredValues()
    End Sub

    Private Sub OnReloadClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bimm.Click, NewButton.Click
        ' The reload menu item and the New button share the same reset.
        ResetRowsToDefaults()
    End Sub

    Private Sub OnShowAboutClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles binz.Click
        Using about As New AboutFrm
            about.ShowDialog(Me)
        End Using
    End Sub

    Private Sub OnShowCaptionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Tools_Spreadsheet.Click
        Dim frm As PanelFrm = Me
        ' The caption of the row in currentRow is passed to the spreadsheet workspace along with
        ' this form.
        SpreadsheetNative.ShowWorkspace(frm, PanelObjects(currentRow).LblCaption)
    End Sub

    Private Sub OnNotesFontBoldClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Window_Assurance_Proc.Click
        ' The Assurance and MultiArm handlers differ only in which procedure id from
        ' GlobalState.Procedures they open after this call.
        GlobalState.ajvz.stq.stl(9)
        FormNavigator.OpenPanelForm(GlobalState.Procedures(ProcIdNum).AssuranceProcId)
    End Sub

    Private Sub OnNotesFontItalicClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Window_MultiArm_Proc.Click
        GlobalState.ajvz.stq.stl(9)
        FormNavigator.OpenPanelForm(GlobalState.Procedures(ProcIdNum).MultiArmProcId)
    End Sub

    Private Sub ApplyMenuFonts()
        Dim menuList As ContextMenuStrip
        Dim menuItem As ToolStripMenuItem
        Dim menuFont As Font
        menuList = RecentList

        ' All three lists take WindowMenuItem's font. After each ApplyMenuFont call, the font and
        ' the list are assigned back, and the same steps repeat for CurrentsList and
        ' FavoritesList.
        menuItem = WindowMenuItem
        menuFont = menuItem.Font
        LayoutMetrics.ApplyMenuFont(menuList, menuFont)
        menuItem.Font = menuFont
        '' copy over the recent
        RecentList = menuList

        menuList = CurrentsList
        menuItem = WindowMenuItem
        menuFont = menuItem.Font
        LayoutMetrics.ApplyMenuFont(menuList, menuFont)
        menuItem.Font = menuFont
        CurrentsList = menuList

        menuList = FavoritesList
        menuItem = WindowMenuItem
        menuFont = menuItem.Font
        LayoutMetrics.ApplyMenuFont(menuList, menuFont)
        menuItem.Font = menuFont
        '' copy over the favorites
        FavoritesList = menuList
    End Sub

    Private Sub OnEmptyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnPanelMouseClick(ByVal sender As Object,
                     ByVal e As System.Windows.Forms.MouseEventArgs) Handles bimr.MouseDown
        ' When the pressed button equals the value from ConstantHashValue(3205), the rows are
        ' reset to their defaults.
        If CInt(e.Button) = NumericConstants.ConstantHashValue(3205) Then
            ResetRowsToDefaults()
        End If
    End Sub

    Private Sub OnPanelKeyDown(ByVal sender As Object,
                     ByVal e As System.Windows.Forms.KeyEventArgs) Handles bimr.KeyDown
        ' Either of two key values is turned into a mouse press that uses the same constant
        ' OnPanelMouseClick tests for, so those keys also reset the rows.
        If ((CInt(e.KeyData) = NumericConstants.ConstantHashValue(112)) Or (CInt(e.KeyData) = NumericConstants.ConstantHashValue(48))) Then
            OnPanelMouseClick(sender, New MouseEventArgs(CType(NumericConstants.ConstantHashValue(3205), MouseButtons), 1, 0, 0, 0))
        End If

    End Sub

    Private Sub OnAssuranceMenuClick(ByVal sender As System.Object,
                     ByVal e As System.EventArgs)
        Menu_Window_Assurance_Proc.PerformClick()
    End Sub

    Private Sub OnMultiArmMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Menu_Window_MultiArm_Proc.PerformClick()
    End Sub

    Private Sub OnTabEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles biko.Enter
        Dim index As Integer
        index = Array.IndexOf(TabButton1, sender)

        ' The active tab gets bold and underline only when highlightActiveTab is set; OnTabLeave
        ' brings it back to bold alone.
        If highlightActiveTab Then
            ' The Font constructor that takes a prototype and a style builds a new font from the
            ' current one, which is why the style is replaced rather than added to.
            TabButton1(ActiveTabIndex).Font = New _
                    Font(TabButton1(ActiveTabIndex).Font, FontStyle.Bold Or FontStyle.Underline)

        End If

    End Sub

    Private Sub OnTabLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles biko.Leave
        TabButton1(ActiveTabIndex).Font = New _
                 Font(TabButton1(ActiveTabIndex).Font, FontStyle.Bold)


    End Sub

    Private Sub OnEmptyHandler1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnEmptyHandler2(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnEmptyHandler3(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnTextBoxChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        index = Array.IndexOf(Textbox1, sender)

        ' Textbox1 and PanelObjects share an index, so each keystroke stores the trimmed text in
        ' ValueArray(0) of the same row. The sender must be an element of Textbox1.
        PanelObjects(index).ValueArray(0) = Trim(Textbox1(index).Text)
    End Sub

    Private Sub OnButton2Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        index = Array.IndexOf(Button2, sender)

    End Sub

    Private Sub OnButton1Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        index = Array.IndexOf(Button1, sender)

    End Sub

    Friend Sub ClickButton(ByRef button As Button)

        '' simulate a mouse click
        RaiseButtonClick(button,
                       New _
                        MouseEventArgs(CType(NumericConstants.ConstantHashValue(3205), MouseButtons), 1, 0, 0, 0))

    End Sub


    Private Sub OnPictureBoxClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        index = Array.IndexOf(Picturebox1, sender)
    End Sub

    Private Sub OnComboBoxChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        index = Array.IndexOf(Combobox1, sender)
        comboText = Combobox1(index).Text
    End Sub

    Private Sub OnTextBoxEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        '' select everything in the textbox
        CType(sender, TextBox).SelectAll()
        ' Recording the entered box lets the mouse handlers tell a fresh entry apart from a click
        ' inside the box already entered.
        enteredTextBoxIndex = Array.IndexOf(Textbox1, sender)
    End Sub

    Private Sub OnTextBoxLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clearing the mouse index on leave makes the next MouseUp in a newly entered box select
        ' all, because the two indexes then differ.
        mouseTextBoxIndex = -1
    End Sub

    Private Sub OnTextBoxMouseUp(ByVal sender As Object,
                    ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Everything is selected on mouse-up only when the box last pressed is not the box last
        ' entered. For example, entered is 2 and mouse is -1 after a Leave. When both are 2, the
        ' click's own caret placement stays.
        If (enteredTextBoxIndex <> mouseTextBoxIndex) Then
            CType(sender, TextBox).SelectAll()
            mouseTextBoxIndex = -1
        End If
    End Sub

    Private Sub OnTextBoxMouseDown(ByVal sender As Object,
                    ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A press is recorded only while some box counts as entered; otherwise the entered index
        ' stays -1.
        If (enteredTextBoxIndex <> -1) Then
            mouseTextBoxIndex = Array.IndexOf(Textbox1, sender)
        Else
            enteredTextBoxIndex = -1
        End If

    End Sub

    Private Sub RestoreColumnOrder(ByVal columnIdList() As Integer)
        Dim listIndex As Integer
        Dim positions() As Integer
        Dim columns() As Integer
        Dim savedOrder() As Integer
        ' Array.Clone copies the integers, so the catch block can put back the exact order from
        ' before the call.
        savedOrder = _columnOrder.Clone
        Try

        Dim upper As Integer
        Dim col, pos, k As Integer
        upper = columnIdList.GetUpperBound(0)
        ReDim columns(upper)
        ReDim positions(upper)
        listIndex = 0
        '' sort the list into order
        Do While listIndex <= upper
            For col = 1 To columnCount
                If columnIds(col) = columnIdList(listIndex) Then
                    For pos = 1 To columnCount
                        If _columnOrder(pos) = col Then
                            positions(listIndex) = pos
                            columns(listIndex) = col
                            Exit For
                        End If
                    Next
                    '' jump to the next one
                    listIndex = listIndex + 1
                    Exit For
                End If
            Next
            ' When an id matches no column, the loop ends with col past columnCount, and the
            ' method returns with _columnOrder unchanged.
            If col > columnCount Then Exit Sub
        Loop

        '' sort the indices
        Array.Sort(positions)
        For k = 0 To upper
            _columnOrder(positions(k)) = columns(k)
        Next
        Catch ex As Exception
            _columnOrder = savedOrder
        End Try
    End Sub

    Public Sub MacroSaveSettingsFile()
        Dim saveStatus As Integer
        Dim saveMode As Integer
        Dim notes As RichTextBox
        ' The macro's folder and trimmed name give the target path.
        tfilename = System.IO.Path.Combine(GlobalState.AppSettings.MacroSaveFolder,
                                           Trim(GlobalState.AppSettings.MacroSaveName))
        ' Mode 2 here and mode 3 in AutoSaveProcSettings are the only difference between the two
        ' SaveSettingsFile calls.
        saveMode = 2
        ' PanelObjects is written as it stands, without StoreAllRowValues, so only values already
        ' copied into the rows, for example by OnTextBoxChanged, are saved.
        PanelLayoutHelper.SaveSettingsFile(saveStatus, saveMode, tfilename, NumFields, PanelObjects, ProcIdNum)
        ' A status of 1 adds one string-table message and returns; any other status adds the other
        ' message.
        If saveStatus = 1 Then
            notes = RichTextBox_Notes
            ' The notes box is copied to a local, passed to InsertTaggedText, and assigned back;
            ' the same pattern recurs in the macro and autosave routines.
            RichTextFormatter.InsertTaggedText(notes, StringTable.GetString(3126339))
            RichTextBox_Notes = notes
            Return
        End If

        notes = RichTextBox_Notes
        RichTextFormatter.InsertTaggedText(notes, StringTable.GetString(3126421))
        RichTextBox_Notes = notes

    End Sub

    Public Sub LoadMacro()
        Dim notes As RichTextBox
        ' The macro is loaded only when GlobalState.akeb is 0; otherwise nothing happens, and the
        ' cursor is left as it is.
        If GlobalState.akeb = 0 Then
            tfilename = GlobalState.AppSettings.MacroLoadPath
            PanelLayoutHelper.LoadSettingsFile(tfilename, NumFields, ProcIdNum, PanelObjects)
            PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
            ' Existence is checked after the load attempt, so a missing file still goes through
            ' LoadSettingsFile and ShowFieldValues before the note is added.
            If Not System.IO.File.Exists(tfilename) Then
                notes = RichTextBox_Notes
                RichTextFormatter.InsertTaggedText(notes, "Macro: " & tfilename & " has not been found.")
                RichTextBox_Notes = notes
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If '' finished automating loading a macro
    End Sub

    Public Sub PanelResetStuff()
        ' Same gate as LoadMacro: the rows are reset and redrawn only when akeb is 0.
        If GlobalState.akeb = 0 Then
            PanelLayoutHelper.ResetFieldValues(PanelObjects, NumFields, spreadsheetForm, ProcIdNum)
            PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Public Sub MacroOptionUpdate()
        Dim fieldIndex As Integer
        Dim valueIndex As Integer
        fieldIndex = GlobalState.AppSettings.MacroOptionField

        ' A field index outside 1 to NumFields leaves every row untouched and skips the redraw.
        If (fieldIndex < 1) Or (fieldIndex > NumFields) Then Exit Sub

        ' MacroOptionValues is read from 1 and ValueArray written from 0, so MacroOptionValues(1) lands in ValueArray(0).
        ' When MacroOptionCount is 0 the loop is skipped but ShowFieldValues still redraws.
        For valueIndex = 1 To GlobalState.AppSettings.MacroOptionCount
            ' With MacroOptionCount 3, MacroOptionValues(1) to (3) fill ValueArray(0) to (2) of
            ' that field.
            PanelObjects(fieldIndex).ValueArray(valueIndex - 1) = GlobalState.AppSettings.MacroOptionValues(valueIndex)
        Next
        PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
    End Sub


    Public Sub AutoSaveProcSettings()
        '' save the current batch of panel settings for the autosubmit
        '' feature
        Dim saveMode As Integer
        Dim stamp As String
        Dim notes As RichTextBox
        ' Cleared first, so AutoSaveStatus stays 0 whenever aibe is not 0 or AutoSaveFlag is not 1 and nothing is
        ' saved.
        GlobalState.AutoSaveStatus = 0
        If GlobalState.AppSettings.aibe = 0 Then
            ' The rows are copied into PanelObjects whenever aibe is 0, even when AutoSaveFlag is
            ' not 1 and no file is written.
            StoreAllRowValues()

            If GlobalState.AutoSaveFlag = 1 Then
                Dim started As Date = Date.Now
                ' The date and time parts are not padded and are separated by spaces, with an
                ' underscore between the date and the time; 9:05:03 gives a time part of "9 5 3".
                stamp = started.Year &
                                    " " & started.Month & " " &
                                    started.Day & "_" &
                                    started.Hour &
                                    " " &
                                    started.Minute &
                                    " " &
                                    started.Second
                ' The file name is the cleaned display name, a space, and the stamp, inside
                ' AutoSaveFolder.
                tfilename = System.IO.Path.Combine(GlobalState.AutoSaveFolder,
                                                   PanelLayoutHelper.CleanText(GlobalState.Procedures(ProcIdNum).DisplayName) &
                                                   " " & stamp)
                saveMode = 3
                ' The status is written straight into GlobalState.AutoSaveStatus, so callers can
                ' read the result after this returns.
                PanelLayoutHelper.SaveSettingsFile(GlobalState.AutoSaveStatus, saveMode, tfilename, NumFields, PanelObjects, ProcIdNum)

                ' A status of 1 is reported as not re-saved, and the method returns before the
                ' success note.
                If GlobalState.AutoSaveStatus = 1 Then
                    notes = RichTextBox_Notes
                    RichTextFormatter.InsertTaggedText(notes,
                              "Procedure has not been re-saved.")
                    RichTextBox_Notes = notes
                    Return
                End If

                notes = RichTextBox_Notes
                RichTextFormatter.InsertTaggedText(notes, "Current procedure has been saved.")
                RichTextBox_Notes = notes
            End If
        End If

    End Sub

    ''' <summary>
    ''' Current settings are saved to the temp file before LoadSettingsFile loads fileName into PanelObjects,
    ''' which would otherwise overwrite them.
    ''' </summary>
    Friend Sub SaveAndLoadProcedure(ByVal fileName As String)
        WindowHelpers.HighlightSelectionRed()

        ' Only procedures in the active filter's sws set get the temp-file save before the load
        ' and the notes save after the run.
        If GlobalState.ActiveProcedureFilter.sws.Contains(ProcIdNum) Then
            If schemeSettings.CurrentStop > 0 Then
                ' When the color scheme's CurrentStop is above 0, an automatic macro is saved
                ' before the temp settings file.
                SaveMacroSettings("Automatic macro $$$")
                WindowHelpers.HighlightSelectionRed()
            End If

            SaveTempProcSettingsFile()
        End If

        ' Loaded values reach the controls only through ShowFieldValues, so it must run before RunProcedure.
        PanelLayoutHelper.LoadSettingsFile(fileName, NumFields, ProcIdNum, PanelObjects)
        PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
        WindowHelpers.HighlightSelectionRed()
        RunProcedure()
        WindowHelpers.HighlightSelectionRed()

        If GlobalState.ActiveProcedureFilter.sws.Contains(ProcIdNum) Then
            SaveNotesToTempFile()
            WindowHelpers.HighlightSelectionRed()
            ' The rows are redrawn again after the run for these procedures, so the controls show
            ' PanelObjects as the run left it.
            PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
            WindowHelpers.HighlightSelectionRed()
        End If
    End Sub


End Class
