Imports GALVITRO2

''' <summary>
''' The members of the procedure window that its other pieces call but no piece wrote: the row
''' helpers BuildPanelRow uses (PanelItems, AddRowLabel, CompleteRow, FirstLinkIndex), the input
''' handlers it attaches, and the run helpers RunProcedure and the menu handlers call. Every input
''' handler stores the value of its control in PanelObjects(index).ValueArray(0), the place
''' RunProcedure and the settings writers read it from.
''' </summary>
Partial Public Class PanelFrm

    ''' <summary>
    ''' The row records BuildPanelRow reads and marks. They are PanelObjects itself, not a copy, so
    ''' PanelItems(index).Active = 1 changes the record RunProcedure receives.
    ''' </summary>
    Friend ReadOnly Property PanelItems() As PassStructures.PanelObjType()
        Get
            Return PanelObjects
        End Get
    End Property

    ''' <summary>
    ''' Index of the first link row (kind ConstantHashValue(114)); 0 until BuildPanelRow meets one.
    ''' </summary>
    Friend FirstLinkIndex As Integer

    ''' <summary>True while code, not the user, writes into the row controls.</summary>
    Private _fillingRows As Boolean

    ''' <summary>True when a row value changed since the last run.</summary>
    Friend RowValuesChanged As Boolean

#Region "Row helpers"

    ''' <summary>
    ''' The caption label in front of a row: Label1(index) in LayoutPanel1(panel), labelWidth wide
    ''' at leftEdge, rowHeight high, in the item's label colour. extraText is appended to the caption.
    ''' boxWidth is the width of the box that follows; the label never takes it.
    ''' </summary>
    Private Sub AddRowLabel(ByVal panel As Integer, ByVal index As Integer, ByVal caption As String, ByVal labelWidth As Integer, ByVal leftEdge As Integer, ByVal rowHeight As Integer, ByVal boxWidth As Integer, ByVal extraText As String)
        Label1(index) = New GALVITRO2.LabelNC
        With Label1(index)
            .Font = InputTextBox.Font
            .AutoSize = False
            .Left = leftEdge
            .Width = Math.Max(labelWidth, 0)
            .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
            .TextAlign = ContentAlignment.MiddleLeft
            .Text = caption & extraText
            .Tag = PanelItems(index).Tag
            If PanelItems(index).LblColor <> 0 Then
                .ForeColor = PanelLayoutHelper.GetPanelColor(PanelItems(index).LblColor)
            End If
            If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
                .Enabled = False
            End If
            .Visible = True
        End With
        PanelItems(index).LblActive = 1
        LayoutPanel1(panel).Controls.Add(Label1(index))
    End Sub

    ''' <summary>
    ''' Ends every row, whatever its kind: the row's controls are put on the row's line
    ''' (PanelItems(index).Top), the caption is kept in LblCaption when the record has none, the
    ''' tooltip of the label shows the caption and the control gets its saved value.
    ''' </summary>
    Private Sub CompleteRow(ByVal kind As Integer, ByVal index As Integer, ByVal labelWidth As Integer, ByVal caption As String)
        Dim top As Integer = PanelItems(index).Top
        Dim rowControls() As Control = {ItemAt(Label1, index), ItemAt(Textbox1, index), ItemAt(Combobox1, index), ItemAt(Checkbox1, index), ItemAt(RadioButton1, index), ItemAt(Picturebox1, index), ItemAt(Button1, index), ItemAt(Button2, index), ItemAt(ButtonMV1, index), ItemAt(ButtonMV2, index), ItemAt(PanelBlue1, index), ItemAt(HeadingPanel1, index), ItemAt(HeadingPanel2, index)}
        Dim rowHeight As Integer = 0
        For Each item As Control In rowControls
            If item IsNot Nothing Then rowHeight = Math.Max(rowHeight, item.Height)
        Next
        For Each item As Control In rowControls
            If item IsNot Nothing Then
                ' Each control is centred on the row's tallest control.
                item.Top = top + (rowHeight - item.Height) \ 2
            End If
        Next
        If String.IsNullOrEmpty(PanelItems(index).LblCaption) Then
            PanelItems(index).LblCaption = caption
        End If
        If labelWidth > 0 AndAlso PanelItems(index).LblWidth = 0 Then
            PanelItems(index).LblWidth = labelWidth
        End If
        If Label1 IsNot Nothing AndAlso index <= Label1.GetUpperBound(0) AndAlso Label1(index) IsNot Nothing AndAlso Not String.IsNullOrEmpty(caption) Then
            HelpToolTip.SetToolTip(Label1(index), caption)
        End If
        ShowRowValue(index)
    End Sub

    ''' <summary>The control at index of a control array, or Nothing.</summary>
    Private Shared Function ItemAt(Of T As Control)(ByVal items() As T, ByVal index As Integer) As Control
        If items Is Nothing OrElse index < 0 OrElse index > items.GetUpperBound(0) Then Return Nothing
        Return items(index)
    End Function

    ''' <summary>Puts the stored first value of row index into its control, without raising a change.</summary>
    Private Sub ShowRowValue(ByVal index As Integer)
        If PanelObjects Is Nothing OrElse index < 0 OrElse index > PanelObjects.GetUpperBound(0) Then Return
        Dim values() As Object = PanelObjects(index).ValueArray
        If values Is Nothing OrElse values.Length = 0 OrElse values(0) Is Nothing Then Return
        Dim text As String = Convert.ToString(values(0), Globalization.CultureInfo.InvariantCulture)
        _fillingRows = True
        Try
            Dim box As Control = ItemAt(Textbox1, index)
            If box IsNot Nothing Then box.Text = text
            Dim list As Control = ItemAt(Combobox1, index)
            If list IsNot Nothing Then list.Text = text
            Dim check As CheckBox = CType(ItemAt(Checkbox1, index), CheckBox)
            If check IsNot Nothing Then check.Checked = (Val(text) <> 0)
            Dim radio As RadioButton = CType(ItemAt(RadioButton1, index), RadioButton)
            If radio IsNot Nothing Then radio.Checked = (Val(text) <> 0)
        Finally
            _fillingRows = False
        End Try
    End Sub

    ''' <summary>
    ''' Stores value as the first value of row index (the value RunProcedure hands to the
    ''' procedure) and makes the row current.
    ''' </summary>
    Private Sub StoreRowValue(ByVal index As Integer, ByVal value As Object)
        If index < 0 OrElse PanelObjects Is Nothing OrElse index > PanelObjects.GetUpperBound(0) Then Return
        currentRow = index
        If _fillingRows Then Return
        If PanelObjects(index).ValueArray Is Nothing OrElse PanelObjects(index).ValueArray.Length = 0 Then
            ReDim PanelObjects(index).ValueArray(0)
        End If
        PanelObjects(index).ValueArray(0) = value
        RowValuesChanged = True
        GlobalState.HasChanged = True
    End Sub

    ''' <summary>Keeps the boxes, buttons and step buttons of a row together after a resize.</summary>
    Private Sub ArrangeFields()
        AlignButtonsToTextBoxes()
        If LayoutPanel1 Is Nothing Then Return
        For Each page As GALVITRO2.PanelNC In LayoutPanel1
            If page IsNot Nothing Then page.PerformLayout()
        Next
    End Sub

#End Region

#Region "Input handlers attached by BuildPanelRow"

    ' Value boxes (kinds 3, 8 to 12, 15, 32): the typed text is the value; it is checked against
    ' the row's range as it is typed.
    Private Sub OnValueTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        StoreRowValue(index, Trim(Textbox1(index).Text))
        PanelLayoutHelper.ValidateTextBox(Textbox1(index), PanelObjects(index), 0, "")
    End Sub

    ''' <summary>A double-click in a value box selects its whole entry, ready to be typed over.</summary>
    Private Sub OnValueDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        currentRow = index
        Textbox1(index).SelectAll()
    End Sub

    ' Multi-line note boxes (kinds 0 and 30).
    Private Sub OnNoteTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        StoreRowValue(index, Textbox1(index).Text)
    End Sub

    Private Sub OnNoteDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        currentRow = index
        Textbox1(index).SelectAll()
    End Sub

    ' Argument boxes (kinds 5, 13, 31, 49): the text is kept as typed, blanks trimmed.
    Private Sub OnArgumentTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        StoreRowValue(index, Trim(Textbox1(index).Text))
    End Sub

    ''' <summary>A double-click in an argument box opens the browse choice its button opens.</summary>
    Private Sub OnArgumentDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        currentRow = index
        If Button1 IsNot Nothing AndAlso index <= Button1.GetUpperBound(0) AndAlso Button1(index) IsNot Nothing AndAlso Button1(index).Enabled Then
            OnBrowseButtonClick(Button1(index), e)
        Else
            Textbox1(index).SelectAll()
        End If
    End Sub

    ' Memo boxes (kind 33): the whole text, line breaks included.
    Private Sub OnMemoTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        StoreRowValue(index, Textbox1(index).Text)
    End Sub

    Private Sub OnMemoDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        currentRow = index
        Textbox1(index).SelectAll()
    End Sub

    ' Spin boxes (kinds 43 to 45, 80, 83): the text must be a whole number; anything else keeps
    ' the last value and is shown in red.
    Private Sub OnSpinTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Textbox1, sender)
        If index < 0 Then Return
        Dim number As Integer
        If Integer.TryParse(Trim(Textbox1(index).Text), number) Then
            Textbox1(index).ForeColor = SystemColors.WindowText
            StoreRowValue(index, number)
        Else
            Textbox1(index).ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>The up step button: the spin value goes up by SpinInc, never above SpinMax.</summary>
    Private Sub OnIncreaseMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        StepSpinValue(Array.IndexOf(ButtonMV2, sender), 1)
    End Sub

    ''' <summary>The down step button: the spin value goes down by SpinInc, never below SpinMin.</summary>
    Private Sub OnDecreaseMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        StepSpinValue(Array.IndexOf(ButtonMV1, sender), -1)
    End Sub

    Private Sub StepSpinValue(ByVal index As Integer, ByVal direction As Integer)
        If index < 0 OrElse Textbox1 Is Nothing OrElse index > Textbox1.GetUpperBound(0) OrElse Textbox1(index) Is Nothing Then Return
        Dim item As PassStructures.PanelObjType = PanelObjects(index)
        Dim stepSize As Integer = If(item.SpinInc <> 0, item.SpinInc, 1)
        Dim number As Integer
        Integer.TryParse(Trim(Textbox1(index).Text), number)
        number += direction * stepSize
        ' A record with SpinMax not above SpinMin has no limits.
        If item.SpinMax > item.SpinMin Then
            If number > item.SpinMax Then number = item.SpinMax
            If number < item.SpinMin Then number = item.SpinMin
        End If
        ' Writing the text raises OnSpinTextChanged, which stores the value.
        Textbox1(index).Text = CStr(number)
        Textbox1(index).Focus()
    End Sub

    ' Drop-down lists (kinds 1, 40, 42, 62 to 70): the chosen text is the value.
    Private Sub OnListSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Combobox1, sender)
        If index < 0 Then Return
        PanelObjects(index).CurrentOption = Combobox1(index).SelectedIndex
        StoreRowValue(index, Combobox1(index).Text)
    End Sub

    ' Editable combo boxes (kinds 4, 41, 81, 82): the typed or chosen text is the value.
    Private Sub OnComboTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Combobox1, sender)
        If index < 0 Then Return
        StoreRowValue(index, Trim(Combobox1(index).Text))
    End Sub

    ''' <summary>
    ''' When the list closes without a choice the box shows the text it had when it opened
    ''' (OnComboBoxChanged keeps it in comboText); a choice is stored as the value.
    ''' </summary>
    Private Sub OnComboDropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Combobox1, sender)
        If index < 0 Then Return
        If Combobox1(index).SelectedIndex < 0 AndAlso comboText IsNot Nothing AndAlso Combobox1(index).Text = "" Then
            Combobox1(index).Text = comboText
        End If
        StoreRowValue(index, Trim(Combobox1(index).Text))
    End Sub

    ' Check boxes (kinds 2, 14, 21, 38): 1 when ticked, 0 when not.
    Private Sub OnCheckBoxStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Checkbox1, sender)
        If index < 0 Then Return
        StoreRowValue(index, If(Checkbox1(index).Checked, 1, 0))
    End Sub

    ' Option buttons (kind 25): 1 when chosen, 0 when not.
    Private Sub OnRadioButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(RadioButton1, sender)
        If index < 0 Then Return
        StoreRowValue(index, If(RadioButton1(index).Checked, 1, 0))
    End Sub

    ''' <summary>
    ''' The button beside a box: a file row (results files) gets a file dialog, any other row with a
    ''' box the spreadsheet's column choice; the choice goes into the box, whose handler stores it.
    ''' A button with no box of its own (kinds 24, 46 to 61) shows the row's tool window through
    ''' the same column choice when the spreadsheet is open.
    ''' </summary>
    Private Sub OnBrowseButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Array.IndexOf(Button1, sender)
        If index < 0 Then Return
        currentRow = index
        Dim target As Control = ItemAt(Textbox1, index)
        If target Is Nothing Then target = ItemAt(Combobox1, index)
        If target Is Nothing Then Return
        If PanelObjects(index).RangeType = Enums._RangeType.ResultsFiles1 Then
            Using dialog As New OpenFileDialog
                dialog.FileName = target.Text
                dialog.CheckFileExists = False
                If dialog.ShowDialog(Me) = DialogResult.OK Then target.Text = dialog.FileName
            End Using
            Return
        End If
        Dim selected As String = target.Text
        Dim me1 As PanelFrm = Me
        VarSelFrm.ShowVarSelection(selected, True, target.Text, "", me1)
        If selected <> target.Text Then target.Text = selected
    End Sub

#End Region

#Region "Run helpers"

    ''' <summary>
    ''' The results file of the run: the value of the row whose range is ResultsFiles1, or the path
    ''' of the previous run when the procedure has no such row or it is empty.
    ''' </summary>
    Friend ReadOnly Property ResultsFilePath() As String
        Get
            If PanelObjects IsNot Nothing Then
                For index As Integer = 1 To Math.Min(NumFields, PanelObjects.GetUpperBound(0))
                    If PanelObjects(index).RangeType = Enums._RangeType.ResultsFiles1 Then
                        Dim values() As Object = PanelObjects(index).ValueArray
                        If values IsNot Nothing AndAlso values.Length > 0 AndAlso values(0) IsNot Nothing AndAlso Trim(CStr(values(0))) <> "" Then
                            Return Trim(CStr(values(0)))
                        End If
                    End If
                Next
            End If
            Return GlobalState.AnalysisResultsFilePath
        End Get
    End Property

    ''' <summary>Shows message in the status line of the window and repaints it at once.</summary>
    Friend Sub UpdateProgressBar(ByVal message As String)
        If StatusLabel IsNot Nothing Then
            StatusLabel.Text = message
            StatusLabel.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Turns the input side of form on or off for a run: the row pages, the run button and, when
    ''' includeMenus is True, the menu bar. The cursor waits while the form is off.
    ''' </summary>
    Friend Shared Sub SetPanelState(ByVal form As PanelFrm, ByVal enabled As Boolean, ByVal includeMenus As Boolean)
        If form Is Nothing OrElse form.IsDisposed Then Return
        If form.LayoutPanel1 IsNot Nothing Then
            For Each page As GALVITRO2.PanelNC In form.LayoutPanel1
                If page IsNot Nothing Then page.Enabled = enabled
            Next
        End If
        If form.ButtonGreen1 IsNot Nothing Then form.ButtonGreen1.Enabled = enabled
        If includeMenus AndAlso form.MainMenuStrip IsNot Nothing Then form.MainMenuStrip.Enabled = enabled
        form.Cursor = If(enabled, Cursors.Default, Cursors.WaitCursor)
    End Sub

    ''' <summary>Raises a mouse click on button, the way ClickButton simulates one.</summary>
    Private Sub RaiseButtonClick(ByVal button As Button, ByVal e As MouseEventArgs)
        If button Is Nothing OrElse Not button.Enabled Then Return
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads every row control back into PanelObjects before the settings are saved, so a value
    ''' typed into a box whose change was not yet raised is saved too.
    ''' </summary>
    Private Sub StoreAllRowValues()
        If PanelObjects Is Nothing Then Return
        For index As Integer = 1 To Math.Min(NumFields, PanelObjects.GetUpperBound(0))
            Dim box As Control = ItemAt(Textbox1, index)
            Dim list As Control = ItemAt(Combobox1, index)
            Dim check As CheckBox = CType(ItemAt(Checkbox1, index), CheckBox)
            Dim radio As RadioButton = CType(ItemAt(RadioButton1, index), RadioButton)
            If box IsNot Nothing Then
                StoreRowValue(index, Trim(box.Text))
            ElseIf list IsNot Nothing Then
                StoreRowValue(index, Trim(list.Text))
            ElseIf check IsNot Nothing Then
                StoreRowValue(index, If(check.Checked, 1, 0))
            ElseIf radio IsNot Nothing Then
                StoreRowValue(index, If(radio.Checked, 1, 0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the current settings to the macro file named macroName in the settings folder and
    ''' notes it in the notes box.
    ''' </summary>
    Private Sub SaveMacroSettings(ByVal macroName As String)
        Dim saveStatus As Integer
        StoreAllRowValues()
        Dim fileName As String = System.IO.Path.Combine(PanelLayoutHelper.SettingsFolder(), PanelLayoutHelper.CleanText(macroName))
        PanelLayoutHelper.SaveSettingsFile(saveStatus, 2, fileName, NumFields, PanelObjects, ProcIdNum)
        If saveStatus = 0 Then
            RichTextFormatter.InsertTaggedText(RichTextBox_Notes, macroName)
        End If
    End Sub

    ''' <summary>Moves to the next tab of rows, wrapping round after the last one.</summary>
    Private Sub ShowNextTab()
        If NumTabs <= 0 OrElse TabButton1 Is Nothing Then Return
        Dim nextTab As Integer = ActiveTabIndex + 1
        If nextTab > Math.Min(NumTabs, TabButton1.GetUpperBound(0)) Then nextTab = 1
        If nextTab <= TabButton1.GetUpperBound(0) AndAlso TabButton1(nextTab) IsNot Nothing Then
            TabButton1(nextTab).PerformClick()
        End If
    End Sub

    ''' <summary>Puts the stored values back into every row control and repaints the window.</summary>
    Private Sub ShowStoredValues()
        PanelLayoutHelper.ShowFieldValues(PanelObjects, NumFields, Me)
        Me.Refresh()
    End Sub

    ''' <summary>Sets every row back to its default value and shows the defaults.</summary>
    Private Sub ResetRowsToDefaults()
        PanelResetStuff()
    End Sub

#End Region

#Region "Window members other modules call"

    ''' <summary>
    ''' True once the rows of the window are built and hold their values; until then the key
    ''' handling of FormNavigator does not refresh the window (UpdatePanel).
    ''' </summary>
    Friend PanelLoaded As Boolean

    ''' <summary>
    ''' The data sheet the procedure reads its columns from: the sheet attached to this window, or
    ''' else the program's spreadsheet window.
    ''' </summary>
    Friend ReadOnly Property ColumnDataSheet() As SpreadsheetFrm
        Get
            If spreadsheetForm IsNot Nothing AndAlso Not spreadsheetForm.IsDisposed Then Return spreadsheetForm
            Return FormRegistry.AppState.SpreadsheetForm
        End Get
    End Property

    ''' <summary>Brings the window back on screen (from the favourites and window menus).</summary>
    Friend Sub ShowPanel()
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Dim form As Form = Me
        WindowHelpers.ShowAndActivate(form)
    End Sub

    ''' <summary>Every row shows its stored value again, and the window is redrawn.</summary>
    Friend Sub UpdatePanel()
        If PanelObjects Is Nothing Then Return
        For index As Integer = 0 To PanelObjects.GetUpperBound(0)
            ShowRowValue(index)
        Next
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' A tab button (TabButton1, one-based): its page (LayoutPanel1, zero-based) is shown, the
    ''' others are hidden, and the button is drawn as the active tab.
    ''' </summary>
    Friend Sub TabButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If TabButton1 Is Nothing Then Return
        Dim index As Integer = Array.IndexOf(TabButton1, sender)
        If index < 1 Then Return
        If ActiveTabIndex >= 1 AndAlso ActiveTabIndex <= TabButton1.GetUpperBound(0) AndAlso TabButton1(ActiveTabIndex) IsNot Nothing Then
            TabButton1(ActiveTabIndex).Font = New Font(TabButton1(ActiveTabIndex).Font, FontStyle.Regular)
        End If
        ActiveTabIndex = index
        TabButton1(index).Font = New Font(TabButton1(index).Font, FontStyle.Bold)
        If LayoutPanel1 IsNot Nothing Then
            For page As Integer = 0 To LayoutPanel1.GetUpperBound(0)
                If LayoutPanel1(page) IsNot Nothing Then LayoutPanel1(page).Visible = (page = index - 1)
            Next
        End If
    End Sub

#End Region

#Region "Building the window (Panel_Init)"

    ''' <summary>The form of every screen definition: id in, title, last item index, items and layout state out.</summary>
    Friend Delegate Sub ScreenDefinition(ByRef id As Integer, ByRef title As String, ByRef upperBound As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)

    ''' <summary>
    ''' The screen definition modules. Each answers only the ids of its own Select Case and leaves
    ''' items Nothing for any other id, so they are asked in turn until one fills items.
    ''' </summary>
    Friend Shared ReadOnly ScreenDefinitions() As ScreenDefinition = {
        AddressOf FormBuilder.BuildFormFields, AddressOf FormDefinitions.BuildFormLayout, AddressOf FormLayoutModule.BuildFormControls,
        AddressOf FormLayouts.BuildLayout, AddressOf FormLayoutBuilder3.BuildFormPages, AddressOf FormLayoutBuilder4.BuildFormControls,
        AddressOf FormLayoutBuilder5.BuildFormLayout, AddressOf LayoutBuilder.BuildControlLayout, AddressOf LayoutBuilder3.BuildLayout,
        AddressOf LayoutBuilder4.BuildPanelLayout, AddressOf LayoutBuilder5.BuildLayout, AddressOf LayoutBuilder6.BuildScreen,
        AddressOf LayoutBuilder7.BuildControlLayout, AddressOf LayoutDefinitions.BuildLayout, AddressOf LayoutFactory.BuildLayoutEntries,
        AddressOf LayoutModule.BuildButtonLayout, AddressOf LayoutModule2.BuildLayout, AddressOf MenuBuilder.BuildMenuItems,
        AddressOf MenuBuilder2.BuildMenuEntries, AddressOf MenuScreens.BuildMenu, AddressOf RibbonBuilder.BuildRibbon,
        AddressOf RibbonLayout.BuildEntries, AddressOf RibbonLayout2.BuildRibbonItems, AddressOf ToolbarBuilder.BuildLayout,
        AddressOf ToolbarBuilder.BuildToolbar, AddressOf ToolbarBuilder2.BuildToolbar, AddressOf ToolbarLayoutBuilder.BuildLayout,
        AddressOf ToolbarLayoutBuilder2.BuildLayout, AddressOf ControlLayoutBuilder.FillControlLayout, AddressOf ControlLayoutBuilder2.BuildControls,
        AddressOf ControlLayoutBuilder3.BuildControlLayout, AddressOf DialogLayoutModule.BuildDialogItems, AddressOf CatalogBuilder.BuildCatalog,
        AddressOf BuildSheet.BuildSheet2, AddressOf PanelBuilder.BuildPanelItems, AddressOf PanelBuilder2.BuildPanel,
        AddressOf ScreenLayout.BuildControlLayout, AddressOf ScreenLayoutBuilder.BuildFields, AddressOf ReportLayoutBuilder.BuildReportLayout,
        AddressOf ReportLayoutBuilder2.BuildLayout, AddressOf SheetRowBuilder.BuildRows, AddressOf OptionMenuBuilder.PopulateOptionItems,
        AddressOf OptionsPageBuilder.BuildOptionRows, AddressOf UnitLabels.RunBuildStep, AddressOf FormLayoutBuilder.FillControlLayout,
        AddressOf FormLayoutBuilder2.BuildFormFields, AddressOf ControlFactory.BuildControls}

    ''' <summary>
    ''' Builds the window of procedure ProcIdNum: the screen definition for the id gives the title
    ''' and the item records, the layout calls inside it turn them into the row records
    ''' (PanelObjects, 1 .. NumFields), one page (LayoutPanel1) is made per page the rows use, every
    ''' row is built with BuildPanelRow, and the procedure's default settings file fills the values
    ''' (locked trial fields stay locked). PanelLoaded is set last. An id no definition knows leaves
    ''' an empty window.
    ''' </summary>
    Friend Sub Panel_Init()
        PanelLoaded = False
        Dim title As String = Nothing, upperBound As Integer, items() As String = Nothing
        Dim layout As New PanelLayoutHelper.PanelState
        For Each definition As ScreenDefinition In ScreenDefinitions
            Dim id As Integer = ProcIdNum
            definition(id, title, upperBound, items, layout)
            If items IsNot Nothing Then Exit For
            layout = New PanelLayoutHelper.PanelState
        Next
        _panelState = layout
        If Not String.IsNullOrEmpty(title) Then Me.Text = title

        ' The layout calls leave the decoded rows in layout.Items, one per item index.
        NumFields = layout.NumItems
        If layout.Items Is Nothing Then
            ReDim PanelObjects(0)
        Else
            PanelObjects = layout.Items
        End If
        Proclist = PanelObjects
        Dim upper As Integer = PanelObjects.GetUpperBound(0)
        ReDim Textbox1(upper), Combobox1(upper), Checkbox1(upper), RadioButton1(upper), Label1(upper), Label2(upper), Listbox1(upper), Picturebox1(upper)
        ReDim Button1(upper), Button2(upper), ButtonMV1(upper), ButtonMV2(upper), PanelBlue1(upper), HeadingPanel1(upper), HeadingPanel2(upper)

        ' A row's Page is the page id its screen gave (a table value such as ConstantHashValue(629),
        ' or -1), not a position: the ids the rows use are numbered 0, 1, 2 ... in the order they
        ' first appear in the rows, and each row's Page becomes that number (FocusPanelControl
        ' reads it so).
        Dim pageIds As New List(Of Integer)
        For index As Integer = 1 To upper
            With PanelObjects(index)
                If .ControlType Is Nothing Then Continue For
                If Not pageIds.Contains(.Page) Then pageIds.Add(.Page)
                .Page = pageIds.IndexOf(.Page)
            End With
        Next
        Dim lastPage As Integer = Math.Max(pageIds.Count - 1, 0)
        ReDim LayoutPanel1(lastPage)
        For page As Integer = 0 To lastPage
            LayoutPanel1(page) = New GALVITRO2.PanelNC
            LayoutPanel1(page).Dock = DockStyle.Fill
            LayoutPanel1(page).AutoScroll = True
            LayoutPanel1(page).Visible = (page = 0)
            MainPanel.Controls.Add(LayoutPanel1(page))
        Next
        NumTabs = lastPage + 1
        ' The first page is the active tab. With more than one page, one tab button per page
        ' (TabButton1 is one-based) in the left pane shows its page: TabButton_MouseDown on a mouse
        ' press, and on a click, which is what the Navigate menu (ShowNextTab) performs.
        ActiveTabIndex = 1
        If NumTabs > 1 Then
            ReDim TabButton1(NumTabs)
            For tab As Integer = 1 To NumTabs
                TabButton1(tab) = New GALVITRO2.ButtonNC
                With TabButton1(tab)
                    .Text = CStr(tab)
                    .SetBounds(0, (tab - 1) * HeaderPanel.Height, LeftPanel.ClientSize.Width, HeaderPanel.Height)
                    .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    .Font = New Font(.Font, If(tab = ActiveTabIndex, FontStyle.Bold, FontStyle.Regular))
                    AddHandler .MouseDown, AddressOf TabButton_MouseDown
                    AddHandler .Click, Sub(sender As Object, e As EventArgs) TabButton_MouseDown(sender, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                    AddHandler .Enter, AddressOf OnTabEnter
                    AddHandler .Leave, AddressOf OnTabLeave
                End With
                LeftPanel.Controls.Add(TabButton1(tab))
            Next
        End If

        _fillingRows = True
        For index As Integer = 1 To upper
            With PanelObjects(index)
                If .ControlType Is Nothing Then Continue For
                BuildPanelRow(.Page, .Type, index, .LblCaption, .LblWidth, .LeftEdge, 0, .Height, .Width)
            End With
        Next
        _fillingRows = False

        ' The default settings file SaveDefaultProcSettingsFile writes for this procedure.
        tfilename = PanelLayoutHelper.SettingsFolder() & "\DefaultPSFile" & Trim(Str(ProcIdNum))
        PanelLayoutHelper.LoadSettingsFile(tfilename, NumFields, ProcIdNum, PanelObjects)
        PanelLayoutHelper.BuildFieldControls(PanelObjects, NumFields, Me)
        ArrangeFields()
        ' The window is its procedure's container: RunProcedure focuses it after a run and the
        ' output's notes read its notes box.
        GlobalState.PanelContainers(ProcIdNum) = Me
        PanelLoaded = True
    End Sub

#End Region

End Class
