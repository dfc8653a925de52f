''' <summary>
''' The main window's procedure navigator: the tree filler the mode combo, the Find button and
''' ShowAllProcs call (FillListBoxfromNode), the context menu of the tree (TreeMenuItemClick), the search
''' (ShowSearchResults) and the Load handler that wires them and fills the tree once.
''' </summary>
Partial Public Class PASSFrm

    Private Sub PASSFrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        WireButtonClicks()
        WireMainMenu()
        FillListBoxfromNode(Enums._OutLineTop.AllProcedures)
        _isLoaded = True
    End Sub

    ''' <summary>
    ''' Fills the procedure tree for a navigator mode. All procedures: one root node per category
    ''' of _buttonCategories with its procedures beneath, or, while no category table is loaded,
    ''' one root node per named procedure of the catalogue. Search: the named procedures whose
    ''' name contains the text of InputTextBox (case ignored). Favorites and Recent: the entries
    ''' of the matching context menu. The mode is kept in the licence client's mode bookkeeping
    ''' (LicenseState.ApplyMode), which is where the code records it.
    ''' </summary>
    Private Sub FillListBoxfromNode(ByVal mode As Enums._OutLineTop)
        GlobalState.ajvz.State.ApplyMode(CStr(CInt(mode)))

        ProcedureTree.BeginUpdate()
        ProcedureTree.Nodes.Clear()
        Dim root As TreeNode = Nothing
        Dim child As TreeNode = Nothing

        Select Case mode
            Case Enums._OutLineTop.Favorites
                RefreshProcedureLists(Me, EventArgs.Empty)
                AddMenuEntries(FavoritesList)
            Case Enums._OutLineTop.Recent
                RefreshProcedureLists(Me, EventArgs.Empty)
                AddMenuEntries(RecentList)
            Case Enums._OutLineTop.Search
                Dim pattern As String = Trim(InputTextBox.Text)
                For Each id As Integer In NamedProcedures()
                    Dim name As String = ProcedureName(id)
                    If pattern = "" OrElse name.IndexOf(pattern, StringComparison.OrdinalIgnoreCase) >= 0 Then
                        AddProcedureNode(id, name)
                    End If
                Next
            Case Else
                If _buttonCategories Is Nothing Then LoadCatalogueCategory()
                Dim categoryCount As Integer = 0
                If _buttonCategories IsNot Nothing Then
                    For c As Integer = 0 To _buttonCategories.GetUpperBound(0)
                        Dim levels() As Integer = _buttonCategories(c).Levels
                        If levels Is Nothing OrElse levels.Length < 2 Then Continue For
                        AddTreeNode(c, _buttonCategories(c).LevelLabel, root)
                        For i As Integer = 1 To levels.Length - 1
                            BuildTreeNode(1, levels(i), ProcedureName(levels(i)), root, child)
                        Next
                        root.Expand()
                        categoryCount += 1
                    Next
                End If
                If categoryCount = 0 Then
                    For Each id As Integer In NamedProcedures()
                        AddTreeNode(id, ProcedureName(id), root)
                    Next
                End If
        End Select

        ProcedureTree.EndUpdate()
        ' No node starts selected, so the first click on any node selects it (AfterSelect).
        ProcedureTree.SelectedNode = Nothing
    End Sub

    Private Sub AddMenuEntries(ByVal menu As ContextMenuStrip)
        If menu Is Nothing Then Return
        Dim root As TreeNode = Nothing
        For Each item As ToolStripItem In menu.Items
            If TypeOf item Is ToolStripMenuItem AndAlso item.Tag IsNot Nothing AndAlso IsNumeric(item.Tag) Then
                AddProcedureNode(CInt(item.Tag), item.Text)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A root node for one procedure, tagged "Frame id" as BuildTreeNode tags procedure nodes, so
    ''' a click on it opens that procedure (FillCategoryWindow).
    ''' </summary>
    Private Sub AddProcedureNode(ByVal id As Integer, ByVal name As String)
        Dim node As TreeNode = Nothing
        AddTreeNode(id, name, node)
        node.Tag = "Frame " & id.ToString
    End Sub

    ''' <summary>
    ''' The category table while no start-up table gives categories: one category, the whole
    ''' catalogue in id order, named after the navigator mode that shows it (All procedures).
    ''' Levels(0) stays unused, as LoadProcTable leaves it.
    ''' </summary>
    Private Sub LoadCatalogueCategory()
        Dim ids As List(Of Integer) = NamedProcedures()
        ids.Insert(0, 0)
        ReDim _buttonCategories(0)
        _buttonCategories(0).LevelLabel = Enums._OutLineTop.AllProcedures.ToString()
        _buttonCategories(0).Levels = ids.ToArray()
    End Sub

    ''' <summary>The name of procedure id: Procedures(id).DisplayName, else Procedures(id).Title, else "".</summary>
    Private Function ProcedureName(ByVal id As Integer) As String
        Dim name As String = Nothing
        If GlobalState.Procedures IsNot Nothing AndAlso id >= 0 AndAlso id <= GlobalState.Procedures.GetUpperBound(0) Then name = GlobalState.Procedures(id).DisplayName
        If String.IsNullOrEmpty(name) AndAlso GlobalState.Procedures IsNot Nothing AndAlso id >= 0 AndAlso id <= GlobalState.Procedures.GetUpperBound(0) Then name = GlobalState.Procedures(id).Title
        Return If(name, "")
    End Function

    Private Function NamedProcedures() As List(Of Integer)
        Dim ids As New List(Of Integer)
        If GlobalState.Procedures Is Nothing Then Return ids
        For id As Integer = 0 To GlobalState.Procedures.GetUpperBound(0)
            If ProcedureName(id) <> "" Then ids.Add(id)
        Next
        Return ids
    End Function

    ''' <summary>
    ''' The tree's context menu: Clear List empties the tree and the category window, Help opens
    ''' the main window's help topic, Home returns to the start page.
    ''' </summary>
    Private Sub TreeMenuItemClick(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is MenuItemOne Then
            ProcedureTree.Nodes.Clear()
            ClearCategoryButtons()
        ElseIf sender Is MenuItemTwo Then
            MenuActions.ShowHelpTopic(NumericConstants.ConstantHashValue(6))
        ElseIf sender Is ExtraMenuItemTwo Then
            GetDocsClick()
        End If
    End Sub

    ''' <summary>
    ''' The menu bar's items that open a window the program already has an opener for: the tool
    ''' windows by the ids FormNavigator.OpenPanelForm opens them under, the home help topic as the
    ''' home-help button opens it, PASS Home (the main window brought forward), and the
    ''' about, citation, favourites, output and licence windows.
    ''' </summary>
    Private Sub WireMainMenu()
        AddHandler Menu_Tools_SDEstimator.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(190))
        AddHandler Menu_Tools_Means2Sm.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(89) + 5)
        AddHandler Menu_Tools_ChiSquare.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(38))
        AddHandler Menu_Tools_KappaEst.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(141))
        AddHandler Menu_Tools_SurvivalConversion.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(297))
        AddHandler Menu_Tools_Macros_Home.Click, Sub() FormNavigator.OpenPanelForm(1)
        AddHandler Menu_Tools_Macros_Play.Click, Sub() MacroFrm.PlayCurrentMacro()
        AddHandler Menu_Tools_RandomizationLists.Click, Sub() FormNavigator.OpenPanelForm(666 + ConstantTable2.ConstantHashValue(15))
        AddHandler Menu_Tools_InstallValidationTool.Click, Sub() Call New InstallValidationFrm().Show()
        AddHandler Menu_Help_InstallValidationTool.Click, Sub() Call New InstallValidationFrm().Show()
        AddHandler Menu_Tools_ProcValidationTool.Click, Sub() Call New ProcValidationFrm().Show()
        AddHandler Menu_Help_ProcValidationTool.Click, Sub() Call New ProcValidationFrm().Show()
        AddHandler Menu_Help_PASSHomeHelp.Click, AddressOf OpenHelpTopic
        AddHandler Menu_Window_PASSHome.Click, Sub() MenuActions.RefreshMainForm()
        AddHandler Menu_Window_Favorites.Click, Sub() FormRegistry.AppState.ItemListForm.ShowItemList()
        AddHandler Menu_Help_About.Click, Sub() Call New AboutFrm().ShowModal()
        AddHandler Menu_Help_Citation.Click, Sub() Call New CitationFrm().ShowCitation()
        AddHandler Menu_Tools_Update.Click, Sub() Call New CitationFrm().ShowCitation()
        AddHandler Menu_Window_Output.Click, Sub() MenuBinder.ShowFirstOutput()
        AddHandler Menu_Window_OutputSpreadsheet.Click, Sub() SpreadsheetNative.ProcessEvents()
        AddHandler Menu_Help_LicenseKey.Click, Sub() Call New RegistrationFrm().ShowActivation()
        AddHandler Menu_Tools_ProbCalculator.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(89) + 2)
        AddHandler Menu_Tools_ORProp.Click, Sub() FormNavigator.OpenPanelForm(NumericConstants.ConstantHashValue(28))
        ' The menu items of the tool windows by the ids they open under: a window's closing
        ' unchecks its own (SurviveFrm.HandleFormClosed).
        ReDim GlobalState.WindMenuItems(GlobalState.ProcedureCount)
        GlobalState.WindMenuItems(NumericConstants.ConstantHashValue(297)) = Menu_Tools_SurvivalConversion
    End Sub

    ''' <summary>The Find button: the tree shows the procedures that match InputTextBox.</summary>
    Private Sub ShowSearchResults()
        FillListBoxfromNode(Enums._OutLineTop.Search)
    End Sub

End Class

Partial Public Class PASSFrm

    ''' <summary>
    ''' The label whose font the options window scales for its own sample text
    ''' (FormRegistry.AppState.MainWindow.ReferenceLabel): the category window's caption.
    ''' </summary>
    Friend ReadOnly Property ReferenceLabel As Control
        Get
            Return LabelTwentySeven
        End Get
    End Property

End Class
