Imports System.IO
Imports PASS_2025

''' <summary>
''' The input screen of a procedure. The screen definition that
''' PanelFrm.Panel_Init asks first (FormBuilder.BuildFormFields) is driven for procedure
''' ConstantHashValue(55); its PanelState builder calls and Layout calls give the row records.
''' The settings-file layer (PanelLayoutHelper.SaveSettingsFile writes, LoadSettingsFile reads) takes the rows' values to a
''' file and back. FormNavigator.OpenPanelForm builds the procedure window with its row controls.
''' </summary>
Public Class PanelLayoutTests

    ''' <summary>Runs the screen definition for procedure id as Panel_Init does.</summary>
    Private Shared Function BuildScreen(ByVal id As Integer, ByRef title As String) As PanelLayoutHelper.PanelState
        Dim upperBound As Integer, items() As String = Nothing
        Dim layout As New PanelLayoutHelper.PanelState
        FormBuilder.BuildFormFields(id, title, upperBound, items, layout)
        Return layout
    End Function

    <Fact>
    Public Sub ScreenModuleLaysOutTheProcedureRows()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim title As String = Nothing
        Dim layout As PanelLayoutHelper.PanelState = BuildScreen(id, title)

        Assert.Equal(StringTable.GetString(3091044), title)
        Assert.Equal(ConstantTable2.ConstantHashValue(299), layout.NumItems)

        ' A range box (BuildRangeButton): its kind, range type, caption and help text.
        Dim range As PassStructures.PanelObjType = layout.Items(ConstantTable2.ConstantHashValue(2))
        Assert.Equal(PanelLayoutHelper.KindRangeText, range.Type)
        Assert.Equal(CType(ConstantTable2.ConstantHashValue(120), Enums._RangeType), range.RangeType)
        Assert.Equal(StringTable.GetString(3082361), range.LblCaption)
        Assert.Equal(StringTable.GetString(3082434), range.Tag)
        ' Its two numbers are kept as the record's data.
        Assert.Equal(ConstantTable2.ConstantHashValue(4458), CInt(range.DataArray(0)))

        ' A button (BuildFullButtonSize), a plain label (FormatPlain) and the table (BuildTable).
        Dim button As PassStructures.PanelObjType = layout.Items(ConstantTable2.ConstantHashValue(7))
        Assert.Equal(PanelLayoutHelper.KindButton, button.Type)
        Assert.Equal(StringTable.GetString(3091101), button.LblCaption)
        Assert.Equal(0, CInt(button.RangeType))
        Assert.Equal(PanelLayoutHelper.KindLabel, layout.Items(ConstantTable2.ConstantHashValue(268)).Type)
        Assert.Equal(PanelLayoutHelper.KindTable, layout.Items(ConstantTable2.ConstantHashValue(109)).Type)

        ' Entries written after the last Layout call stay out of the rows.
        Assert.Null(layout.Items(ConstantTable2.ConstantHashValue(85)).ControlType)
    End Sub

    <Fact>
    Public Sub ToolbarScreensHoldEveryItemTheyWrite()
        ' Each of these screens writes items above the count it reports (up to 1880 under 2650).
        For Each id As Integer In New Integer() {2650, 2651, 2652, 2653, 2655, 2656, 2657, 2658}
            Dim title As String = Nothing, upperBound As Integer, items() As String = Nothing
            Dim layout As New PanelLayoutHelper.PanelState
            ToolbarBuilder2.BuildToolbar(id, title, upperBound, items, layout)
            Assert.NotNull(items)
        Next
    End Sub

    ''' <summary>
    ''' The settings layer builds no file name or key from StringTable (the header is the
    ''' fixed "PanelSettings" line and the default file is "\DefaultPSFile" plus the id), so the
    ''' StringTable text here is a settings value: the help text of a row, stored as the value of
    ''' another row, is written by SaveSettingsFile and read back by LoadSettingsFile unchanged.
    ''' </summary>
    <Fact>
    Public Sub SettingsFileRoundTripKeepsAStringTableValue()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim title As String = Nothing
        Dim fields() As PassStructures.PanelObjType = BuildScreen(id, title).Items
        Dim numFields As Integer = fields.GetUpperBound(0)
        Dim textRow As Integer = ConstantTable2.ConstantHashValue(2)
        Dim numberRow As Integer = ConstantTable2.ConstantHashValue(12)
        Dim tableRow As Integer = ConstantTable2.ConstantHashValue(109)
        Dim stringTableText As String = StringTable.GetString(3082434)
        fields(textRow).ValueArray = New Object() {stringTableText}
        fields(numberRow).ValueArray = New Object() {"0.05 0.1", "25"}
        ' A table value carries tabs, line breaks and a backslash; the file escapes them.
        fields(tableRow).ValueArray = New Object() {"a" & vbTab & "b" & vbCrLf & "c\d"}

        Dim fileName As String = Path.Combine(Path.GetTempPath(), "PanelLayoutTests_" & Guid.NewGuid().ToString("N"))
        Try
            Dim status As Integer = -1
            PanelLayoutHelper.SaveSettingsFile(status, 2, fileName, numFields, fields, id)
            Assert.Equal(0, status)

            Dim loaded() As PassStructures.PanelObjType = BuildScreen(id, title).Items
            PanelLayoutHelper.LoadSettingsFile(fileName, numFields, id, loaded)
            Assert.Equal(stringTableText, CStr(loaded(textRow).ValueArray(0)))
            Assert.Equal(New Object() {"0.05 0.1", "25"}, loaded(numberRow).ValueArray)
            Assert.Equal("a" & vbTab & "b" & vbCrLf & "c\d", CStr(loaded(tableRow).ValueArray(0)))

            ' The file of this procedure loads nothing into the rows of another procedure.
            Dim other() As PassStructures.PanelObjType = BuildScreen(id, title).Items
            PanelLayoutHelper.LoadSettingsFile(fileName, numFields, ConstantTable2.ConstantHashValue(527), other)
            Assert.Equal("", CStr(other(textRow).ValueArray(0)))
        Finally
            File.Delete(fileName)
        End Try

        ' A blank file name is refused.
        Dim refused As Integer = 0
        PanelLayoutHelper.SaveSettingsFile(refused, 2, " ", numFields, fields, id)
        Assert.Equal(1, refused)
    End Sub

    ''' <summary>J26/J27: the procedure window is built with one set of controls per row.</summary>
    <Fact>
    Public Sub OpenPanelFormBuildsTheRowControls()
        ProgramUnderTest.StartBehindTheGate()
        GlobalState.Settings.SuppressShow = True
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)

        FormNavigator.OpenPanelForm(id)

        Dim form As PanelFrm = GlobalState.PanelForms(id)
        Try
            Assert.NotNull(form)
            Assert.True(form.PanelLoaded)
            Assert.Equal(StringTable.GetString(3091044), form.Text)
            Assert.Equal(ConstantTable2.ConstantHashValue(299), form.NumFields)
            Assert.Same(form, GlobalState.PanelContainers(id))
            Assert.Equal(1, GlobalState.ProcedureStates(id).Opened)
            ' The range row: its caption label and its text box, both on the first page.
            Dim rangeRow As Integer = ConstantTable2.ConstantHashValue(2)
            Assert.Equal(StringTable.GetString(3082361), form.Label1(rangeRow).Text)
            Assert.NotNull(form.Textbox1(rangeRow))
            Assert.Same(form.LayoutPanel1(0), form.Textbox1(rangeRow).Parent)
            ' The button row gets a button and no text box.
            Dim buttonRow As Integer = ConstantTable2.ConstantHashValue(7)
            Assert.NotNull(form.Button1(buttonRow))
            Assert.Null(form.Textbox1(buttonRow))
        Finally
            If form IsNot Nothing Then form.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The screen of procedure ConstantHashValue(575) (FormBuilder) gives its rows the page id
    ''' ConstantHashValue(242), not a page position. Panel_Init numbers the page ids the rows use
    ''' from 0, so every row is on the first page, the one shown; one page needs no tab buttons.
    ''' </summary>
    <Fact>
    Public Sub RowsOfAScreenPageIdAreOnTheShownFirstPage()
        ProgramUnderTest.StartBehindTheGate()
        GlobalState.Settings.SuppressShow = True
        Dim id As Integer = ConstantTable2.ConstantHashValue(575)

        FormNavigator.OpenPanelForm(id)

        Dim form As PanelFrm = GlobalState.PanelForms(id)
        Dim title As String = Nothing
        Dim screenRows() As PassStructures.PanelObjType = BuildScreen(id, title).Items
        Try
            Assert.True(form.PanelLoaded)
            Assert.Single(form.LayoutPanel1)
            Assert.Equal(1, form.NumTabs)
            Assert.Equal(1, form.ActiveTabIndex)
            Assert.Null(form.TabButton1)
            Dim placed As Integer = 0
            For index As Integer = 1 To form.NumFields
                If form.PanelObjects(index).ControlType Is Nothing Then Continue For
                Assert.Equal(ConstantTable2.ConstantHashValue(242), screenRows(index).Page)
                Assert.Equal(0, form.PanelObjects(index).Page)
                For Each rowControl As Control In New Control() {form.Textbox1(index), form.Label1(index)}
                    If rowControl Is Nothing Then Continue For
                    Assert.Same(form.LayoutPanel1(0), rowControl.Parent)
                    placed += 1
                Next
            Next
            Assert.True(placed > 0)
        Finally
            If form IsNot Nothing Then form.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' J55/J26: closing a shown procedure window (its FormClosed code clears ProcStates and
    ''' ProcForms) frees its place under OpenPanelForm's cap of ConstantHashValue(8) open windows, so
    ''' the procedure opens again as a new window.
    ''' </summary>
    <Fact>
    Public Sub ClosingAProcedureWindowFreesItsPlaceUnderTheCap()
        ProgramUnderTest.StartBehindTheGate()
        GlobalState.Settings.SuppressShow = False
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Try
            FormNavigator.OpenPanelForm(id)
            Dim first As PanelFrm = GlobalState.PanelForms(id)
            Assert.Equal(1, FormNavigator.SumItemValues())

            first.Close()

            Assert.Equal(0, FormNavigator.SumItemValues())
            Assert.Null(GlobalState.PanelForms(id))
            FormNavigator.OpenPanelForm(id)
            Assert.NotNull(GlobalState.PanelForms(id))
            Assert.NotSame(first, GlobalState.PanelForms(id))
        Finally
            If GlobalState.PanelForms(id) IsNot Nothing Then GlobalState.PanelForms(id).Dispose()
            GlobalState.Settings.SuppressShow = True
        End Try
    End Sub

    ''' <summary>
    ''' The screens of procedures ConstantHashValue(657) + 2 and + 3 (MenuBuilder, branches 2 and 3)
    ''' each build two range buttons of range type ConstantHashValue(360) after one another; the
    ''' procedure window gets a row for each of them.
    ''' </summary>
    <Fact>
    Public Sub BothRangeButtonsOfAMenuBuilderScreenBecomeRows()
        For Each offset As Integer In New Integer() {2, 3}
            ProgramUnderTest.StartBehindTheGate()
            GlobalState.Settings.SuppressShow = True
            Dim id As Integer = ConstantTable2.ConstantHashValue(657) + offset

            FormNavigator.OpenPanelForm(id)

            Dim form As PanelFrm = GlobalState.PanelForms(id)
            Try
                Assert.True(form.PanelLoaded)
                Dim captions As New List(Of String)
                For index As Integer = 1 To form.NumFields
                    If form.PanelObjects(index).ControlType IsNot Nothing Then captions.Add(form.PanelObjects(index).LblCaption)
                Next
                Assert.Contains(StringTable.GetString(2047555), captions)
                Assert.Contains(StringTable.GetString(1983046), captions)
            Finally
                If form IsNot Nothing Then form.Dispose()
            End Try
        Next
    End Sub

    ''' <summary>
    ''' J26/J27: a screen that puts its rows on two pages (procedure ConstantHashValue(109),
    ''' ControlLayoutBuilder2) gets one tab button per page, and a tab shows its own page.
    ''' </summary>
    <Fact>
    Public Sub TabButtonsSwitchThePagesOfATwoPageScreen()
        ProgramUnderTest.StartBehindTheGate()
        GlobalState.Settings.SuppressShow = False
        Dim id As Integer = ConstantTable2.ConstantHashValue(109)
        Try
            FormNavigator.OpenPanelForm(id)
            Dim form As PanelFrm = GlobalState.PanelForms(id)
            Assert.True(form.PanelLoaded)
            Assert.Equal(2, form.NumTabs)
            Assert.True(form.LayoutPanel1(0).Visible)
            Assert.False(form.LayoutPanel1(1).Visible)

            form.TabButton1(2).PerformClick()

            Assert.Equal(2, form.ActiveTabIndex)
            Assert.False(form.LayoutPanel1(0).Visible)
            Assert.True(form.LayoutPanel1(1).Visible)
        Finally
            If GlobalState.PanelForms(id) IsNot Nothing Then GlobalState.PanelForms(id).Dispose()
            GlobalState.Settings.SuppressShow = True
        End Try
    End Sub

End Class
