Partial Class OutputFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows Form Designer generated code"

        Private components As System.ComponentModel.IContainer

        Private WithEvents MainMenu As System.Windows.Forms.MenuStrip
        Private WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents NewItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents OpenItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SaveItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents PrintItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents PrintPreviewItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ExitItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents CopyItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents CutItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents PasteItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SelectAllItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FindItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents ReplaceItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents GotoItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FifthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents AboutItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SettingsItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SixthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents ZoomInItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ZoomOutItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SeventhSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents WrapItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FontItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ColorItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents LineNumbersItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents StatusBarItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ToolbarItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents TabsItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents HelpItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents EighthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents DocsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutputContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextItemProperty As System.Windows.Forms.ToolStripMenuItem
#End Region

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.textControl1 = New TXTextControl.TextControl()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentButton = New GALVITRO2.DropDownButtonOrange()
        Me.FavoritesButton = New GALVITRO2.DropDownButtonOrange()
        Me.ZoomInButton2 = New GALVITRO2.ButtonOrange()
        Me.EditContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoSaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RefreshTimer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ShowGridMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutButton2 = New GALVITRO2.ButtonOrange()
        Me.ShowRulerCheckBox = New GALVITRO2.CheckBoxNC()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintButton2 = New GALVITRO2.ButtonOrange()
        Me.UndoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel2 = New GALVITRO2.PanelNC()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.TopPanel2 = New GALVITRO2.PanelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.ToolPanel2 = New GALVITRO2.PanelNC()
        Me.Thumbnail = New System.Windows.Forms.PictureBox()
        Me.PagePanel = New GALVITRO2.PanelNC()
        Me.NavigationPanel = New GALVITRO2.PanelNC()
        Me.ZoomPanel = New GALVITRO2.PanelNC()
        Me.MarginPanel = New GALVITRO2.PanelNC()
        Me.RulerPanel = New GALVITRO2.PanelNC()
        Me.MenuSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolPanelTwo = New GALVITRO2.PanelNC()
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackPanel = New GALVITRO2.PanelNC()
        Me.CurrentButton = New GALVITRO2.DropDownButtonOrange()
        Me.NextButton2 = New GALVITRO2.ButtonOrange()
        Me.PreviousButton = New GALVITRO2.ButtonOrange()
        Me.PageLabel = New GALVITRO2.LabelNC()
        Me.ZoomLabel = New GALVITRO2.LabelNC()
        Me.MainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.PrintButton = New GALVITRO2.ButtonOrange()
        Me.SaveButton = New GALVITRO2.ButtonOrange()
        Me.CloseButton = New GALVITRO2.ButtonOrange()
        Me.ExportButton = New GALVITRO2.ButtonOrange()
        Me.RefreshButton = New GALVITRO2.ButtonOrange()
        Me.ZoomInButton = New GALVITRO2.ButtonOrange()
        Me.ZoomOutButton = New GALVITRO2.ButtonOrange()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.PageTree = New System.Windows.Forms.TreeView()
        Me.PageRuler = New TXTextControl.RulerBar()
        Me.NextButton = New GALVITRO2.ButtonOrange()
        Me.ZoomTrackBar = New System.Windows.Forms.TrackBar()
        Me.ToolPanel = New GALVITRO2.PanelNC()
        Me.PreviewButton = New GALVITRO2.ButtonNC()
        Me.HoverButton = New GALVITRO2.ButtonNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.BackButton = New GALVITRO2.ButtonOrange()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.HelpButton = New GALVITRO2.ButtonOrange()
        Me.SettingsButton = New GALVITRO2.ButtonOrange()
        Me.ResetButton = New GALVITRO2.ButtonOrange()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ApplyButton = New GALVITRO2.ButtonOrange()
        Me.PageComboBox = New GALVITRO2.ComboBoxNC()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.MenuToolsMacros = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Macros_Home = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Macros_Play = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_Validation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_InstallValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_ProcValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_InstallValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_ProcValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolsOptionOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolsOptionTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolsOptionThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolsOptionFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolsOptionFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_View_AppZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEditOptionOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEditOptionTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FavoritesList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CurrentsList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TitleLabel2 = New GALVITRO2.LabelNC()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.LeftPanel2 = New GALVITRO2.PanelNC()
        Me.RightPanel2 = New GALVITRO2.PanelNC()
        Me.FooterPanel3 = New GALVITRO2.PanelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_OutputHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_MoreHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_MoreHelp_QuickStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_MoreHelp_References = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Support = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Citation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_LicenseKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Updates = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_PurchaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_PASSHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_Output = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputGallery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSpreadsheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_OutputSaved1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_Favorites = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Recent = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_Last1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowMoreMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorAfterMore = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorBeforeExit = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorBeforeOptions = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusLabel2 = New GALVITRO2.LabelNC()
        Me.ActionButton = New GALVITRO2.ButtonOrange()
        Me.ViewMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorAfterView = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorAfterTools = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorBeforeTheme = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorAfterTheme = New System.Windows.Forms.ToolStripSeparator()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.SeparatorBeforeRecent = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorAfterRecent = New System.Windows.Forms.ToolStripSeparator()
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplaceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SecondSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ThirdSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SecondMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SixthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeventhMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixthSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EighthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NinthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EleventhMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstPanel = New GALVITRO2.PanelNC()
        Me.SecondPanel = New GALVITRO2.PanelNC()
        Me.FirstButton = New GALVITRO2.ButtonOrange()
        Me.SecondButton = New GALVITRO2.ButtonOrange()
        Me.ThirdButton = New GALVITRO2.ButtonOrange()
        Me.TwelfthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeventhSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FourteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EighthSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SixteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthButton = New GALVITRO2.ButtonOrange()
        Me.SeventeenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NinthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_DemoVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_FeaturesVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.EighteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Alpha_PurchaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Alpha = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.NineteenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthButton = New GALVITRO2.ButtonOrange()
        Me.SixthButton = New GALVITRO2.ButtonOrange()
        Me.ThirdPanel = New GALVITRO2.PanelNC()
        Me.FourthPanel = New GALVITRO2.PanelNC()
        Me.FifthPanel = New GALVITRO2.PanelNC()
        Me.Menu_Procedures = New System.Windows.Forms.ToolStripMenuItem()
        Me.EleventhSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_ProbCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwelfthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_SDEstimator = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Means2Sm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirteenthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_ORProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_ChiSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_KappaEst = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourteenthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_SurvivalConversion = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifteenthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_RandomizationLists = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Simulator = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixteenthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Normal = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PasteItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ReplaceItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GotoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomInItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeventhSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WrapItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineNumbersItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EighthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DocsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextItemProperty = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me._aboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator7 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fontMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._colorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._lineNumbersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator8 = New System.Windows.Forms.ToolStripSeparator()
        Me._docsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._contextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._menuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me._panel1 = New GALVITRO2.PanelNC()
        Me._button1 = New GALVITRO2.ButtonOrange()
        Me._button2 = New GALVITRO2.ButtonOrange()
        Me._button3 = New GALVITRO2.ButtonOrange()
        Me._button4 = New GALVITRO2.ButtonOrange()
        Me._button5 = New GALVITRO2.ButtonOrange()
        Me._button6 = New GALVITRO2.ButtonOrange()
        Me._button7 = New GALVITRO2.ButtonOrange()
        Me._splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me._treeView1 = New System.Windows.Forms.TreeView()
        Me._rulerBar1 = New TXTextControl.RulerBar()
        Me._button8 = New GALVITRO2.ButtonOrange()
        Me._trackBar1 = New System.Windows.Forms.TrackBar()
        Me._panel2 = New GALVITRO2.PanelNC()
        Me._buttonNC1 = New GALVITRO2.ButtonNC()
        Me._buttonNC2 = New GALVITRO2.ButtonNC()
        Me._panel3 = New GALVITRO2.PanelNC()
        Me._button9 = New GALVITRO2.ButtonOrange()
        Me._label1 = New GALVITRO2.LabelNC()
        Me._button10 = New GALVITRO2.ButtonOrange()
        Me._button11 = New GALVITRO2.ButtonOrange()
        Me._button12 = New GALVITRO2.ButtonOrange()
        Me._toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._button13 = New GALVITRO2.ButtonOrange()
        Me._comboBox1 = New GALVITRO2.ComboBoxNC()
        Me._timer1 = New System.Windows.Forms.Timer(Me.components)
        Me._label2 = New GALVITRO2.LabelNC()
        Me._menuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator9 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me._button14 = New GALVITRO2.ButtonOrange()
        Me._contextMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._copyMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me._button15 = New GALVITRO2.ButtonOrange()
        Me._checkBox1 = New GALVITRO2.CheckBoxNC()
        Me._helpMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._button16 = New GALVITRO2.ButtonOrange()
        Me._menuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me._panel7 = New GALVITRO2.PanelNC()
        Me._panel8 = New GALVITRO2.PanelNC()
        Me._panel9 = New GALVITRO2.PanelNC()
        Me._panel10 = New GALVITRO2.PanelNC()
        Me._panel11 = New GALVITRO2.PanelNC()
        Me._panel12 = New GALVITRO2.PanelNC()
        Me._pictureBox1 = New System.Windows.Forms.PictureBox()
        Me._panel13 = New GALVITRO2.PanelNC()
        Me._panel14 = New GALVITRO2.PanelNC()
        Me._panel15 = New GALVITRO2.PanelNC()
        Me._panel16 = New GALVITRO2.PanelNC()
        Me._panel17 = New GALVITRO2.PanelNC()
        Me._separator10 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem44 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem45 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem46 = New System.Windows.Forms.ToolStripMenuItem()
        Me._panel18 = New GALVITRO2.PanelNC()
        Me._menuItem47 = New System.Windows.Forms.ToolStripMenuItem()
        Me._panel19 = New GALVITRO2.PanelNC()
        Me._button17 = New GALVITRO2.ButtonOrange()
        Me._button18 = New GALVITRO2.ButtonOrange()
        Me._label3 = New GALVITRO2.LabelNC()
        Me._label4 = New GALVITRO2.LabelNC()
        Me._label5 = New GALVITRO2.LabelNC()
        Me._statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me._panel20 = New GALVITRO2.PanelNC()
        Me._panel21 = New GALVITRO2.PanelNC()
        Me._panel22 = New GALVITRO2.PanelNC()
        Me._panel23 = New GALVITRO2.PanelNC()
        Me._label6 = New GALVITRO2.LabelNC()
        Me._separator11 = New System.Windows.Forms.ToolStripSeparator()
        Me._separator12 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem48 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator13 = New System.Windows.Forms.ToolStripSeparator()
        Me._outputMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._outputSaved2MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._outputSaved3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._outputSaved4MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator15 = New System.Windows.Forms.ToolStripSeparator()
        Me._windowRecentMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator16 = New System.Windows.Forms.ToolStripSeparator()
        Me._windowLast3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowLast4MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowLast6MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem49 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator17 = New System.Windows.Forms.ToolStripSeparator()
        Me._separator18 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem51 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem52 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem53 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator19 = New System.Windows.Forms.ToolStripSeparator()
        Me._label7 = New GALVITRO2.LabelNC()
        Me._button19 = New GALVITRO2.ButtonOrange()
        Me._menuItem54 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator20 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem55 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem56 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator21 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem57 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator22 = New System.Windows.Forms.ToolStripSeparator()
        Me._separator23 = New System.Windows.Forms.ToolStripSeparator()
        Me._panel24 = New GALVITRO2.PanelNC()
        Me._separator24 = New System.Windows.Forms.ToolStripSeparator()
        Me._separator25 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem58 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem59 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem60 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator26 = New System.Windows.Forms.ToolStripSeparator()
        Me._separator27 = New System.Windows.Forms.ToolStripSeparator()
        Me._separator28 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem61 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator29 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem62 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem63 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem64 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator30 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem65 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem66 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator31 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem67 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem68 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem69 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem70 = New System.Windows.Forms.ToolStripMenuItem()
        Me._panel25 = New GALVITRO2.PanelNC()
        Me._panel26 = New GALVITRO2.PanelNC()
        Me._button20 = New GALVITRO2.ButtonOrange()
        Me._button21 = New GALVITRO2.ButtonOrange()
        Me._button22 = New GALVITRO2.ButtonOrange()
        Me._menuItem71 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem72 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator32 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem73 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem74 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator33 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem75 = New System.Windows.Forms.ToolStripMenuItem()
        Me._button23 = New GALVITRO2.ButtonOrange()
        Me._menuItem76 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator34 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem77 = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator35 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem78 = New System.Windows.Forms.ToolStripMenuItem()
        Me._button24 = New GALVITRO2.ButtonOrange()
        Me._button25 = New GALVITRO2.ButtonOrange()
        Me._panel27 = New GALVITRO2.PanelNC()
        Me._panel28 = New GALVITRO2.PanelNC()
        Me._panel29 = New GALVITRO2.PanelNC()
        Me._separator36 = New System.Windows.Forms.ToolStripSeparator()
        Me._probCalculatorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator37 = New System.Windows.Forms.ToolStripSeparator()
        Me._sdEstimatorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator38 = New System.Windows.Forms.ToolStripSeparator()
        Me._orPropMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._chiSquareMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator39 = New System.Windows.Forms.ToolStripSeparator()
        Me._survivalConversionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator40 = New System.Windows.Forms.ToolStripSeparator()
        Me._randomizationListsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._simulatorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator41 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuItem79 = New System.Windows.Forms.ToolStripMenuItem()
        Me._macrosHomeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._separator42 = New System.Windows.Forms.ToolStripSeparator()
        Me._menuToolsInstallValidation = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuToolsProcValidation = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpInstallValidationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpProcValidationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem80 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem81 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem82 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem83 = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem84 = New System.Windows.Forms.ToolStripMenuItem()
        Me._appZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._menuItem86 = New System.Windows.Forms.ToolStripMenuItem()
        Me._recentListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._favoritesListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._currentsListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditContextMenu.SuspendLayout()
        CType(Me.Thumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationPanel.SuspendLayout()
        Me.ZoomPanel.SuspendLayout()
        Me.RulerPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.OutputContextMenu.SuspendLayout()
        CType(Me._splitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._splitContainer1.Panel1.SuspendLayout()
        Me._splitContainer1.Panel2.SuspendLayout()
        Me._splitContainer1.SuspendLayout()
        CType(Me._trackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Name = "FirstMenuItem"
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.Name = "SecondMenuItem"
        '
        'textControl1
        '
        Me.textControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textControl1.Name = "textControl1"
        Me.textControl1.TabIndex = 1
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "SaveMenuItem"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolbarSeparator"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        '
        'RecentButton
        '
        Me.RecentButton.Name = "RecentButton"
        '
        'FavoritesButton
        '
        Me.FavoritesButton.Name = "FavoritesButton"
        '
        'ZoomInButton2
        '
        Me.ZoomInButton2.Name = "ZoomInButton2"
        '
        'EditContextMenu
        '
        Me.EditContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem, Me.DeleteMenuItem, Me.ShowGridMenuItem, Me.EighthMenuItem, Me.NinthMenuItem})
        Me.EditContextMenu.Name = "EditContextMenu"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        '
        'ShowGridMenuItem
        '
        Me.ShowGridMenuItem.Name = "ShowGridMenuItem"
        '
        'ZoomOutButton2
        '
        Me.ZoomOutButton2.Name = "ZoomOutButton2"
        '
        'ShowRulerCheckBox
        '
        Me.ShowRulerCheckBox.Name = "ShowRulerCheckBox"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenuItem"
        '
        'PrintButton2
        '
        Me.PrintButton2.Name = "PrintButton2"
        '
        'UndoMenuItem
        '
        Me.UndoMenuItem.Name = "UndoMenuItem"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Name = "FooterPanel2"
        '
        'LeftPanel
        '
        Me.LeftPanel.Name = "LeftPanel"
        '
        'RightPanel
        '
        Me.RightPanel.Name = "RightPanel"
        '
        'TopPanel2
        '
        Me.TopPanel2.Name = "TopPanel2"
        '
        'BottomPanel
        '
        Me.BottomPanel.Name = "BottomPanel"
        '
        'SidePanel
        '
        Me.SidePanel.Name = "SidePanel"
        '
        'StatusPanel
        '
        Me.StatusPanel.Name = "StatusPanel"
        '
        'ToolPanel2
        '
        Me.ToolPanel2.Name = "ToolPanel2"
        '
        'Thumbnail
        '
        Me.Thumbnail.Name = "Thumbnail"
        '
        'PagePanel
        '
        Me.PagePanel.Name = "PagePanel"
        '
        'NavigationPanel
        '
        Me.NavigationPanel.Controls.Add(Me.TitleLabel)
        Me.NavigationPanel.Controls.Add(Me.NextButton)
        Me.NavigationPanel.Controls.Add(Me.PreviousButton)
        Me.NavigationPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.NavigationPanel.Name = "NavigationPanel"
        Me.NavigationPanel.Size = New System.Drawing.Size(260, 34)
        Me.NavigationPanel.TabIndex = 4
        '
        'ZoomPanel
        '
        Me.ZoomPanel.Controls.Add(Me.PageComboBox)
        Me.ZoomPanel.Controls.Add(Me.ZoomInButton)
        Me.ZoomPanel.Controls.Add(Me.ZoomTrackBar)
        Me.ZoomPanel.Controls.Add(Me.ZoomOutButton)
        Me.ZoomPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.ZoomPanel.Name = "ZoomPanel"
        Me.ZoomPanel.Size = New System.Drawing.Size(300, 34)
        Me.ZoomPanel.TabIndex = 5
        '
        'MarginPanel
        '
        Me.MarginPanel.Name = "MarginPanel"
        '
        'RulerPanel
        '
        Me.RulerPanel.Controls.Add(Me.PageRuler)
        Me.RulerPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerPanel.Name = "RulerPanel"
        Me.RulerPanel.Size = New System.Drawing.Size(776, 25)
        Me.RulerPanel.TabIndex = 0
        '
        'MenuSeparatorTwo
        '
        Me.MenuSeparatorTwo.Name = "MenuSeparatorTwo"
        '
        'ViewMenuItem2
        '
        Me.ViewMenuItem2.Name = "ViewMenuItem2"
        '
        'FormatMenuItem
        '
        Me.FormatMenuItem.Name = "FormatMenuItem"
        '
        'InsertMenuItem
        '
        Me.InsertMenuItem.Name = "InsertMenuItem"
        '
        'ToolPanelTwo
        '
        Me.ToolPanelTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolPanelTwo.Name = "ToolPanelTwo"
        Me.ToolPanelTwo.TabIndex = 6
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Name = "SettingsMenuItem"
        '
        'BackPanel
        '
        Me.BackPanel.Name = "BackPanel"
        '
        'CurrentButton
        '
        Me.CurrentButton.Name = "CurrentButton"
        '
        'NextButton2
        '
        Me.NextButton2.Name = "NextButton2"
        '
        'PreviousButton
        '
        Me.PreviousButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.PreviousButton.Name = "PreviousButton"
        Me.PreviousButton.Size = New System.Drawing.Size(40, 34)
        Me.PreviousButton.TabIndex = 0
        Me.PreviousButton.UseVisualStyleBackColor = False
        '
        'PageLabel
        '
        Me.PageLabel.Name = "PageLabel"
        '
        'ZoomLabel
        '
        Me.ZoomLabel.Name = "ZoomLabel"
        '
        'MainMenuItem
        '
        Me.MainMenuItem.Name = "MainMenuItem"
        '
        'TopPanel
        '
        Me.TopPanel.Name = "TopPanel"
        '
        'PrintButton
        '
        Me.PrintButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(80, 34)
        Me.PrintButton.TabIndex = 0
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(80, 34)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(80, 34)
        Me.CloseButton.TabIndex = 7
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'ExportButton
        '
        Me.ExportButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(80, 34)
        Me.ExportButton.TabIndex = 2
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(80, 34)
        Me.RefreshButton.TabIndex = 3
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'ZoomInButton
        '
        Me.ZoomInButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.ZoomInButton.Name = "ZoomInButton"
        Me.ZoomInButton.Size = New System.Drawing.Size(34, 34)
        Me.ZoomInButton.TabIndex = 2
        Me.ZoomInButton.UseVisualStyleBackColor = False
        '
        'ZoomOutButton
        '
        Me.ZoomOutButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.ZoomOutButton.Name = "ZoomOutButton"
        Me.ZoomOutButton.Size = New System.Drawing.Size(34, 34)
        Me.ZoomOutButton.TabIndex = 0
        Me.ZoomOutButton.UseVisualStyleBackColor = False
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.PageTree)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.textControl1)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.RulerPanel)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.Size = New System.Drawing.Size(1000, 636)
        Me.MainSplitContainer.SplitterDistance = 220
        Me.MainSplitContainer.TabIndex = 2
        '
        'PageTree
        '
        Me.PageTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageTree.HideSelection = False
        Me.PageTree.Name = "PageTree"
        Me.PageTree.TabIndex = 0
        '
        'PageRuler
        '
        Me.PageRuler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageRuler.Name = "PageRuler"
        Me.PageRuler.TabIndex = 0
        '
        'NextButton
        '
        Me.NextButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(40, 34)
        Me.NextButton.TabIndex = 1
        Me.NextButton.UseVisualStyleBackColor = False
        '
        'ZoomTrackBar
        '
        Me.ZoomTrackBar.AutoSize = False
        Me.ZoomTrackBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.ZoomTrackBar.Maximum = NumericConstants.GetValue(4186)
        Me.ZoomTrackBar.Minimum = 0
        Me.ZoomTrackBar.Name = "ZoomTrackBar"
        Me.ZoomTrackBar.Size = New System.Drawing.Size(140, 34)
        Me.ZoomTrackBar.TabIndex = 1
        Me.ZoomTrackBar.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.Add(Me.ToolPanelTwo)
        Me.ToolPanel.Controls.Add(Me.CloseButton)
        Me.ToolPanel.Controls.Add(Me.ZoomPanel)
        Me.ToolPanel.Controls.Add(Me.NavigationPanel)
        Me.ToolPanel.Controls.Add(Me.RefreshButton)
        Me.ToolPanel.Controls.Add(Me.ExportButton)
        Me.ToolPanel.Controls.Add(Me.SaveButton)
        Me.ToolPanel.Controls.Add(Me.PrintButton)
        Me.ToolPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolPanel.Name = "ToolPanel"
        Me.ToolPanel.Padding = New System.Windows.Forms.Padding(3)
        Me.ToolPanel.Size = New System.Drawing.Size(1000, 40)
        Me.ToolPanel.TabIndex = 1
        '
        'PreviewButton
        '
        Me.PreviewButton.Name = "PreviewButton"
        '
        'HoverButton
        '
        Me.HoverButton.Name = "HoverButton"
        '
        'FooterPanel
        '
        Me.FooterPanel.Name = "FooterPanel"
        '
        'BackButton
        '
        Me.BackButton.Name = "BackButton"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        '
        'HelpButton
        '
        Me.HelpButton.Name = "HelpButton"
        '
        'SettingsButton
        '
        Me.SettingsButton.Name = "SettingsButton"
        '
        'ResetButton
        '
        Me.ResetButton.Name = "ResetButton"
        '
        'ApplyButton
        '
        Me.ApplyButton.Name = "ApplyButton"
        '
        'PageComboBox
        '
        Me.PageComboBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageComboBox.Name = "PageComboBox"
        Me.PageComboBox.TabIndex = 3
        '
        'TitleLabel
        '
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuToolsMacros
        '
        Me.MenuToolsMacros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_Macros_Home, Me.Menu_Tools_Macros_Play})
        Me.MenuToolsMacros.Name = "MenuToolsMacros"
        '
        'Menu_Tools_Macros_Home
        '
        Me.Menu_Tools_Macros_Home.Name = "Menu_Tools_Macros_Home"
        '
        'Menu_Tools_Macros_Play
        '
        Me.Menu_Tools_Macros_Play.Name = "Menu_Tools_Macros_Play"
        '
        'MenuToolsSeparator
        '
        Me.MenuToolsSeparator.Name = "MenuToolsSeparator"
        '
        'Menu_Tools_Validation
        '
        Me.Menu_Tools_Validation.Name = "Menu_Tools_Validation"
        '
        'Menu_Tools_InstallValidationTool
        '
        Me.Menu_Tools_InstallValidationTool.Name = "Menu_Tools_InstallValidationTool"
        '
        'Menu_Tools_ProcValidationTool
        '
        Me.Menu_Tools_ProcValidationTool.Name = "Menu_Tools_ProcValidationTool"
        '
        'Menu_Help_InstallValidationTool
        '
        Me.Menu_Help_InstallValidationTool.Name = "Menu_Help_InstallValidationTool"
        '
        'Menu_Help_ProcValidationTool
        '
        Me.Menu_Help_ProcValidationTool.Name = "Menu_Help_ProcValidationTool"
        '
        'MenuToolsOptionOne
        '
        Me.MenuToolsOptionOne.Name = "MenuToolsOptionOne"
        '
        'MenuToolsOptionTwo
        '
        Me.MenuToolsOptionTwo.Name = "MenuToolsOptionTwo"
        '
        'MenuToolsOptionThree
        '
        Me.MenuToolsOptionThree.Name = "MenuToolsOptionThree"
        '
        'MenuToolsOptionFour
        '
        Me.MenuToolsOptionFour.Name = "MenuToolsOptionFour"
        '
        'MenuToolsOptionFive
        '
        Me.MenuToolsOptionFive.Name = "MenuToolsOptionFive"
        '
        'Menu_View_AppZoom
        '
        Me.Menu_View_AppZoom.Name = "Menu_View_AppZoom"
        '
        'Menu_View
        '
        Me.Menu_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomInItem, Me.ZoomOutItem, Me.SixthSeparator, Me.Menu_View_AppZoom, Me.SettingsItem})
        Me.Menu_View.Name = "Menu_View"
        '
        'MenuEditOptionOne
        '
        Me.MenuEditOptionOne.Name = "MenuEditOptionOne"
        '
        'MenuEditOptionTwo
        '
        Me.MenuEditOptionTwo.Name = "MenuEditOptionTwo"
        '
        'RecentList
        '
        Me.RecentList.Name = "RecentList"
        '
        'FavoritesList
        '
        Me.FavoritesList.Name = "FavoritesList"
        '
        'CurrentsList
        '
        Me.CurrentsList.Name = "CurrentsList"
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Name = "TitleLabel2"
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 678)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1000, 22)
        Me.StatusBar.TabIndex = 3
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'LeftPanel2
        '
        Me.LeftPanel2.Name = "LeftPanel2"
        '
        'RightPanel2
        '
        Me.RightPanel2.Name = "RightPanel2"
        '
        'FooterPanel3
        '
        Me.FooterPanel3.Name = "FooterPanel3"
        '
        'FooterLabel
        '
        Me.FooterLabel.Name = "FooterLabel"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_InstallValidationTool, Me.Menu_Help_ProcValidationTool, Me.Menu_Help_OutputHelp, Me.Menu_Help_MoreHelp, Me.Menu_Help_Support, Me.Menu_Help_Citation, Me.Menu_Help_About, Me.Menu_Help_LicenseKey, Me.Menu_Help_Updates, Me.Menu_Help_PurchaseInfo, Me.Menu_Help_DemoVideo, Me.Menu_Help_FeaturesVideo})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'Menu_Help_OutputHelp
        '
        Me.Menu_Help_OutputHelp.Name = "Menu_Help_OutputHelp"
        '
        'Menu_Help_MoreHelp
        '
        Me.Menu_Help_MoreHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_MoreHelp_QuickStart, Me.Menu_Help_MoreHelp_References})
        Me.Menu_Help_MoreHelp.Name = "Menu_Help_MoreHelp"
        '
        'Menu_Help_MoreHelp_QuickStart
        '
        Me.Menu_Help_MoreHelp_QuickStart.Name = "Menu_Help_MoreHelp_QuickStart"
        '
        'Menu_Help_MoreHelp_References
        '
        Me.Menu_Help_MoreHelp_References.Name = "Menu_Help_MoreHelp_References"
        '
        'HelpSeparator1
        '
        Me.HelpSeparator1.Name = "HelpSeparator1"
        '
        'Menu_Help_Support
        '
        Me.Menu_Help_Support.Name = "Menu_Help_Support"
        '
        'Menu_Help_Citation
        '
        Me.Menu_Help_Citation.Name = "Menu_Help_Citation"
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Name = "Menu_Help_About"
        '
        'HelpSeparator2
        '
        Me.HelpSeparator2.Name = "HelpSeparator2"
        '
        'Menu_Help_LicenseKey
        '
        Me.Menu_Help_LicenseKey.Name = "Menu_Help_LicenseKey"
        '
        'Menu_Help_Updates
        '
        Me.Menu_Help_Updates.Name = "Menu_Help_Updates"
        '
        'Menu_Help_PurchaseInfo
        '
        Me.Menu_Help_PurchaseInfo.Name = "Menu_Help_PurchaseInfo"
        '
        'WindowMenu
        '
        Me.WindowMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Window_PASSHome, Me.Menu_Window_Output, Me.Menu_Window_OutputGallery, Me.Menu_Window_OutputSpreadsheet, Me.Menu_Window_Separator2, Me.Menu_Window_OutputSaved1, Me.Menu_Window_OutputSaved2, Me.Menu_Window_OutputSaved3, Me.Menu_Window_OutputSaved4, Me.Menu_Window_OutputSaved5, Me.Menu_Window_Favorites, Me.Menu_Window_Recent, Me.Menu_Window_Separator, Me.Menu_Window_Last1, Me.Menu_Window_Last2, Me.Menu_Window_Last3, Me.Menu_Window_Last4, Me.Menu_Window_Last5, Me.Menu_Window_Last6})
        Me.WindowMenu.Name = "WindowMenu"
        '
        'Menu_Window_PASSHome
        '
        Me.Menu_Window_PASSHome.Name = "Menu_Window_PASSHome"
        '
        'WindowSeparator1
        '
        Me.WindowSeparator1.Name = "WindowSeparator1"
        '
        'Menu_Window_Output
        '
        Me.Menu_Window_Output.Name = "Menu_Window_Output"
        '
        'Menu_Window_OutputGallery
        '
        Me.Menu_Window_OutputGallery.Name = "Menu_Window_OutputGallery"
        '
        'Menu_Window_OutputSpreadsheet
        '
        Me.Menu_Window_OutputSpreadsheet.Name = "Menu_Window_OutputSpreadsheet"
        '
        'Menu_Window_Separator2
        '
        Me.Menu_Window_Separator2.Name = "Menu_Window_Separator2"
        '
        'Menu_Window_OutputSaved1
        '
        Me.Menu_Window_OutputSaved1.Name = "Menu_Window_OutputSaved1"
        '
        'Menu_Window_OutputSaved2
        '
        Me.Menu_Window_OutputSaved2.Name = "Menu_Window_OutputSaved2"
        '
        'Menu_Window_OutputSaved3
        '
        Me.Menu_Window_OutputSaved3.Name = "Menu_Window_OutputSaved3"
        '
        'Menu_Window_OutputSaved4
        '
        Me.Menu_Window_OutputSaved4.Name = "Menu_Window_OutputSaved4"
        '
        'Menu_Window_OutputSaved5
        '
        Me.Menu_Window_OutputSaved5.Name = "Menu_Window_OutputSaved5"
        '
        'WindowSeparator3
        '
        Me.WindowSeparator3.Name = "WindowSeparator3"
        '
        'Menu_Window_Favorites
        '
        Me.Menu_Window_Favorites.Name = "Menu_Window_Favorites"
        '
        'Menu_Window_Recent
        '
        Me.Menu_Window_Recent.Name = "Menu_Window_Recent"
        '
        'Menu_Window_Separator
        '
        Me.Menu_Window_Separator.Name = "Menu_Window_Separator"
        '
        'Menu_Window_Last1
        '
        Me.Menu_Window_Last1.Name = "Menu_Window_Last1"
        '
        'Menu_Window_Last2
        '
        Me.Menu_Window_Last2.Name = "Menu_Window_Last2"
        '
        'Menu_Window_Last3
        '
        Me.Menu_Window_Last3.Name = "Menu_Window_Last3"
        '
        'Menu_Window_Last4
        '
        Me.Menu_Window_Last4.Name = "Menu_Window_Last4"
        '
        'Menu_Window_Last5
        '
        Me.Menu_Window_Last5.Name = "Menu_Window_Last5"
        '
        'Menu_Window_Last6
        '
        Me.Menu_Window_Last6.Name = "Menu_Window_Last6"
        '
        'WindowMoreMenu
        '
        Me.WindowMoreMenu.Name = "WindowMoreMenu"
        '
        'SeparatorAfterMore
        '
        Me.SeparatorAfterMore.Name = "SeparatorAfterMore"
        '
        'SeparatorBeforeExit
        '
        Me.SeparatorBeforeExit.Name = "SeparatorBeforeExit"
        '
        'ExitMenuItem2
        '
        Me.ExitMenuItem2.Name = "ExitMenuItem2"
        '
        'SaveMenuItem2
        '
        Me.SaveMenuItem2.Name = "SaveMenuItem2"
        '
        'EditMenuItem2
        '
        Me.EditMenuItem2.Name = "EditMenuItem2"
        '
        'PrintMenuItem2
        '
        Me.PrintMenuItem2.Name = "PrintMenuItem2"
        '
        'SeparatorBeforeOptions
        '
        Me.SeparatorBeforeOptions.Name = "SeparatorBeforeOptions"
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Name = "StatusLabel2"
        '
        'ActionButton
        '
        Me.ActionButton.Name = "ActionButton"
        '
        'ViewMenuItem3
        '
        Me.ViewMenuItem3.Name = "ViewMenuItem3"
        '
        'SeparatorAfterView
        '
        Me.SeparatorAfterView.Name = "SeparatorAfterView"
        '
        'ZoomMenuItem
        '
        Me.ZoomMenuItem.Name = "ZoomMenuItem"
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Name = "ToolsMenuItem"
        '
        'SeparatorAfterTools
        '
        Me.SeparatorAfterTools.Name = "SeparatorAfterTools"
        '
        'SettingsMenuItem2
        '
        Me.SettingsMenuItem2.Name = "SettingsMenuItem2"
        '
        'SeparatorBeforeTheme
        '
        Me.SeparatorBeforeTheme.Name = "SeparatorBeforeTheme"
        '
        'SeparatorAfterTheme
        '
        Me.SeparatorAfterTheme.Name = "SeparatorAfterTheme"
        '
        'ContentPanel
        '
        Me.ContentPanel.Name = "ContentPanel"
        '
        'SeparatorBeforeRecent
        '
        Me.SeparatorBeforeRecent.Name = "SeparatorBeforeRecent"
        '
        'SeparatorAfterRecent
        '
        Me.SeparatorAfterRecent.Name = "SeparatorAfterRecent"
        '
        'FindMenuItem
        '
        Me.FindMenuItem.Name = "FindMenuItem"
        '
        'ReplaceMenuItem
        '
        Me.ReplaceMenuItem.Name = "ReplaceMenuItem"
        '
        'FirstMenuItem2
        '
        Me.FirstMenuItem2.Name = "FirstMenuItem2"
        '
        'FirstSeparator2
        '
        Me.FirstSeparator2.Name = "FirstSeparator2"
        '
        'SecondSeparator2
        '
        Me.SecondSeparator2.Name = "SecondSeparator2"
        '
        'ThirdSeparator2
        '
        Me.ThirdSeparator2.Name = "ThirdSeparator2"
        '
        'SecondMenuItem2
        '
        Me.SecondMenuItem2.Name = "SecondMenuItem2"
        '
        'FourthSeparator2
        '
        Me.FourthSeparator2.Name = "FourthSeparator2"
        '
        'ThirdMenuItem
        '
        Me.ThirdMenuItem.Name = "ThirdMenuItem"
        '
        'FourthMenuItem
        '
        Me.FourthMenuItem.Name = "FourthMenuItem"
        '
        'FifthMenuItem
        '
        Me.FifthMenuItem.Name = "FifthMenuItem"
        '
        'FifthSeparator2
        '
        Me.FifthSeparator2.Name = "FifthSeparator2"
        '
        'SixthMenuItem
        '
        Me.SixthMenuItem.Name = "SixthMenuItem"
        '
        'SeventhMenuItem
        '
        Me.SeventhMenuItem.Name = "SeventhMenuItem"
        '
        'SixthSeparator2
        '
        Me.SixthSeparator2.Name = "SixthSeparator2"
        '
        'EighthMenuItem
        '
        Me.EighthMenuItem.Name = "EighthMenuItem"
        '
        'NinthMenuItem
        '
        Me.NinthMenuItem.Name = "NinthMenuItem"
        '
        'TenthMenuItem
        '
        Me.TenthMenuItem.Name = "TenthMenuItem"
        '
        'EleventhMenuItem
        '
        Me.EleventhMenuItem.Name = "EleventhMenuItem"
        '
        'FirstPanel
        '
        Me.FirstPanel.Name = "FirstPanel"
        '
        'SecondPanel
        '
        Me.SecondPanel.Name = "SecondPanel"
        '
        'FirstButton
        '
        Me.FirstButton.Name = "FirstButton"
        '
        'SecondButton
        '
        Me.SecondButton.Name = "SecondButton"
        '
        'ThirdButton
        '
        Me.ThirdButton.Name = "ThirdButton"
        '
        'TwelfthMenuItem
        '
        Me.TwelfthMenuItem.Name = "TwelfthMenuItem"
        '
        'ThirteenthMenuItem
        '
        Me.ThirteenthMenuItem.Name = "ThirteenthMenuItem"
        '
        'SeventhSeparator2
        '
        Me.SeventhSeparator2.Name = "SeventhSeparator2"
        '
        'FourteenthMenuItem
        '
        Me.FourteenthMenuItem.Name = "FourteenthMenuItem"
        '
        'FifteenthMenuItem
        '
        Me.FifteenthMenuItem.Name = "FifteenthMenuItem"
        '
        'EighthSeparator2
        '
        Me.EighthSeparator2.Name = "EighthSeparator2"
        '
        'SixteenthMenuItem
        '
        Me.SixteenthMenuItem.Name = "SixteenthMenuItem"
        '
        'FourthButton
        '
        Me.FourthButton.Name = "FourthButton"
        '
        'SeventeenthMenuItem
        '
        Me.SeventeenthMenuItem.Name = "SeventeenthMenuItem"
        '
        'NinthSeparator
        '
        Me.NinthSeparator.Name = "NinthSeparator"
        '
        'Menu_Help_DemoVideo
        '
        Me.Menu_Help_DemoVideo.Name = "Menu_Help_DemoVideo"
        '
        'Menu_Help_FeaturesVideo
        '
        Me.Menu_Help_FeaturesVideo.Name = "Menu_Help_FeaturesVideo"
        '
        'EighteenthMenuItem
        '
        Me.EighteenthMenuItem.Name = "EighteenthMenuItem"
        '
        'Menu_Alpha_PurchaseInfo
        '
        Me.Menu_Alpha_PurchaseInfo.Name = "Menu_Alpha_PurchaseInfo"
        '
        'Menu_Alpha
        '
        Me.Menu_Alpha.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Alpha_PurchaseInfo})
        Me.Menu_Alpha.Name = "Menu_Alpha"
        '
        'TenthSeparator
        '
        Me.TenthSeparator.Name = "TenthSeparator"
        '
        'NineteenthMenuItem
        '
        Me.NineteenthMenuItem.Name = "NineteenthMenuItem"
        '
        'FifthButton
        '
        Me.FifthButton.Name = "FifthButton"
        '
        'SixthButton
        '
        Me.SixthButton.Name = "SixthButton"
        '
        'ThirdPanel
        '
        Me.ThirdPanel.Name = "ThirdPanel"
        '
        'FourthPanel
        '
        Me.FourthPanel.Name = "FourthPanel"
        '
        'FifthPanel
        '
        Me.FifthPanel.Name = "FifthPanel"
        '
        'Menu_Procedures
        '
        Me.Menu_Procedures.Name = "Menu_Procedures"
        '
        'EleventhSeparator
        '
        Me.EleventhSeparator.Name = "EleventhSeparator"
        '
        'Menu_Tools
        '
        Me.Menu_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolsMacros, Me.MenuToolsSeparator, Me.Menu_Tools_Validation, Me.Menu_Tools_InstallValidationTool, Me.Menu_Tools_ProcValidationTool, Me.Menu_Tools_ProbCalculator, Me.Menu_Tools_SDEstimator, Me.Menu_Tools_Means2Sm, Me.Menu_Tools_ORProp, Me.Menu_Tools_ChiSquare, Me.Menu_Tools_KappaEst, Me.Menu_Tools_SurvivalConversion, Me.Menu_Tools_RandomizationLists, Me.Menu_Tools_Simulator})
        Me.Menu_Tools.Name = "Menu_Tools"
        '
        'Menu_Tools_ProbCalculator
        '
        Me.Menu_Tools_ProbCalculator.Name = "Menu_Tools_ProbCalculator"
        '
        'TwelfthSeparator
        '
        Me.TwelfthSeparator.Name = "TwelfthSeparator"
        '
        'Menu_Tools_SDEstimator
        '
        Me.Menu_Tools_SDEstimator.Name = "Menu_Tools_SDEstimator"
        '
        'Menu_Tools_Means2Sm
        '
        Me.Menu_Tools_Means2Sm.Name = "Menu_Tools_Means2Sm"
        '
        'ThirteenthSeparator
        '
        Me.ThirteenthSeparator.Name = "ThirteenthSeparator"
        '
        'Menu_Tools_ORProp
        '
        Me.Menu_Tools_ORProp.Name = "Menu_Tools_ORProp"
        '
        'Menu_Tools_ChiSquare
        '
        Me.Menu_Tools_ChiSquare.Name = "Menu_Tools_ChiSquare"
        '
        'Menu_Tools_KappaEst
        '
        Me.Menu_Tools_KappaEst.Name = "Menu_Tools_KappaEst"
        '
        'FourteenthSeparator
        '
        Me.FourteenthSeparator.Name = "FourteenthSeparator"
        '
        'Menu_Tools_SurvivalConversion
        '
        Me.Menu_Tools_SurvivalConversion.Name = "Menu_Tools_SurvivalConversion"
        '
        'FifteenthSeparator
        '
        Me.FifteenthSeparator.Name = "FifteenthSeparator"
        '
        'Menu_Tools_RandomizationLists
        '
        Me.Menu_Tools_RandomizationLists.Name = "Menu_Tools_RandomizationLists"
        '
        'Menu_Tools_Simulator
        '
        Me.Menu_Tools_Simulator.Name = "Menu_Tools_Simulator"
        '
        'SixteenthSeparator
        '
        Me.SixteenthSeparator.Name = "SixteenthSeparator"
        '
        'ZoomMenu
        '
        Me.ZoomMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WrapItem, Me.FontItem, Me.ColorItem, Me.LineNumbersItem, Me.StatusBarItem, Me.ToolbarItem, Me.TabsItem, Me.EighthSeparator, Me.Normal})
        Me.ZoomMenu.Name = "ZoomMenu"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewItem, Me.OpenItem, Me.SaveItem, Me.FirstSeparator, Me.PrintItem, Me.PrintPreviewItem, Me.SecondSeparator, Me.MainMenuItem, Me.EleventhMenuItem, Me.SeventhSeparator, Me.ExitItem})
        Me.FileMenu.Name = "FileMenu"
        '
        'Normal
        '
        Me.Normal.Name = "Normal"
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenuItem, Me.Menu_View, Me.ZoomMenu, Me.Menu_Procedures, Me.Menu_Tools, Me.WindowMenu, Me.Menu_Help, Me.Menu_Alpha})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(1000, 24)
        Me.MainMenu.TabIndex = 0
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Name = "FileMenuItem"
        '
        'NewItem
        '
        Me.NewItem.Name = "NewItem"
        '
        'OpenItem
        '
        Me.OpenItem.Name = "OpenItem"
        '
        'SaveItem
        '
        Me.SaveItem.Name = "SaveItem"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "FirstSeparator"
        '
        'PrintItem
        '
        Me.PrintItem.Name = "PrintItem"
        '
        'PrintPreviewItem
        '
        Me.PrintPreviewItem.Name = "PrintPreviewItem"
        '
        'ExitItem
        '
        Me.ExitItem.Name = "ExitItem"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyItem, Me.CutItem, Me.ThirdSeparator, Me.PasteItem, Me.SelectAllItem, Me.FourthSeparator, Me.FindItem, Me.ReplaceItem, Me.GotoItem})
        Me.EditMenuItem.Name = "EditMenuItem"
        '
        'CopyItem
        '
        Me.CopyItem.Name = "CopyItem"
        '
        'CutItem
        '
        Me.CutItem.Name = "CutItem"
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = "ThirdSeparator"
        '
        'PasteItem
        '
        Me.PasteItem.Name = "PasteItem"
        '
        'SelectAllItem
        '
        Me.SelectAllItem.Name = "SelectAllItem"
        '
        'FindItem
        '
        Me.FindItem.Name = "FindItem"
        '
        'FourthSeparator
        '
        Me.FourthSeparator.Name = "FourthSeparator"
        '
        'ReplaceItem
        '
        Me.ReplaceItem.Name = "ReplaceItem"
        '
        'GotoItem
        '
        Me.GotoItem.Name = "GotoItem"
        '
        'FifthSeparator
        '
        Me.FifthSeparator.Name = "FifthSeparator"
        '
        'AboutItem
        '
        Me.AboutItem.Name = "AboutItem"
        '
        'SettingsItem
        '
        Me.SettingsItem.Name = "SettingsItem"
        '
        'SixthSeparator
        '
        Me.SixthSeparator.Name = "SixthSeparator"
        '
        'ZoomInItem
        '
        Me.ZoomInItem.Name = "ZoomInItem"
        '
        'ZoomOutItem
        '
        Me.ZoomOutItem.Name = "ZoomOutItem"
        '
        'SeventhSeparator
        '
        Me.SeventhSeparator.Name = "SeventhSeparator"
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = "ViewMenuItem"
        '
        'WrapItem
        '
        Me.WrapItem.Name = "WrapItem"
        '
        'FontItem
        '
        Me.FontItem.Name = "FontItem"
        '
        'ColorItem
        '
        Me.ColorItem.Name = "ColorItem"
        '
        'LineNumbersItem
        '
        Me.LineNumbersItem.Name = "LineNumbersItem"
        '
        'StatusBarItem
        '
        Me.StatusBarItem.Name = "StatusBarItem"
        '
        'ToolbarItem
        '
        Me.ToolbarItem.Name = "ToolbarItem"
        '
        'TabsItem
        '
        Me.TabsItem.Name = "TabsItem"
        '
        'HelpItem
        '
        Me.HelpItem.Name = "HelpItem"
        '
        'EighthSeparator
        '
        Me.EighthSeparator.Name = "EighthSeparator"
        '
        'DocsItem
        '
        Me.DocsItem.Name = "DocsItem"
        '
        'OutputContextMenu
        '
        Me.OutputContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextItemProperty})
        Me.OutputContextMenu.Name = "OutputContextMenu"
        '
        'ContextItemProperty
        '
        Me.ContextItemProperty.Name = "ContextItemProperty"
        '
        '_menuItem1
        '
        Me._menuItem1.Name = "_menuItem1"
        '
        '_menuItem2
        '
        Me._menuItem2.Name = "_menuItem2"
        '
        '_menuItem3
        '
        Me._menuItem3.Name = "_menuItem3"
        '
        '_menuItem4
        '
        Me._menuItem4.Name = "_menuItem4"
        '
        '_menuItem5
        '
        Me._menuItem5.Name = "_menuItem5"
        '
        '_menuItem6
        '
        Me._menuItem6.Name = "_menuItem6"
        '
        '_menuItem7
        '
        Me._menuItem7.Name = "_menuItem7"
        '
        '_menuItem8
        '
        Me._menuItem8.Name = "_menuItem8"
        '
        '_menuItem10
        '
        Me._menuItem10.Name = "_menuItem10"
        '
        '_menuItem11
        '
        Me._menuItem11.Name = "_menuItem11"
        '
        '_menuItem12
        '
        Me._menuItem12.Name = "_menuItem12"
        '
        '_menuItem14
        '
        Me._menuItem14.Name = "_menuItem14"
        '
        '_menuItem15
        '
        Me._menuItem15.Name = "_menuItem15"
        '
        '_aboutMenuItem
        '
        Me._aboutMenuItem.Name = "_aboutMenuItem"
        '
        '_menuItem17
        '
        Me._menuItem17.Name = "_menuItem17"
        '
        '_separator6
        '
        Me._separator6.Name = "_separator6"
        '
        '_menuItem18
        '
        Me._menuItem18.Name = "_menuItem18"
        '
        '_menuItem19
        '
        Me._menuItem19.Name = "_menuItem19"
        '
        '_separator7
        '
        Me._separator7.Name = "_separator7"
        '
        '_menuItem20
        '
        Me._menuItem20.Name = "_menuItem20"
        '
        '_menuItem21
        '
        Me._menuItem21.Name = "_menuItem21"
        '
        '_fontMenuItem
        '
        Me._fontMenuItem.Name = "_fontMenuItem"
        '
        '_colorMenuItem
        '
        Me._colorMenuItem.Name = "_colorMenuItem"
        '
        '_lineNumbersMenuItem
        '
        Me._lineNumbersMenuItem.Name = "_lineNumbersMenuItem"
        '
        '_menuItem25
        '
        Me._menuItem25.Name = "_menuItem25"
        '
        '_menuItem26
        '
        Me._menuItem26.Name = "_menuItem26"
        '
        '_menuItem27
        '
        Me._menuItem27.Name = "_menuItem27"
        '
        '_separator8
        '
        Me._separator8.Name = "_separator8"
        '
        '_docsMenuItem
        '
        Me._docsMenuItem.Name = "_docsMenuItem"
        '
        '_contextMenu
        '
        Me._contextMenu.Name = "_contextMenu"
        '
        '_menuItem30
        '
        Me._menuItem30.Name = "_menuItem30"
        '
        '_menuItem31
        '
        Me._menuItem31.Name = "_menuItem31"
        '
        '_menuItem32
        '
        Me._menuItem32.Name = "_menuItem32"
        '
        '_panel1
        '
        Me._panel1.Name = "_panel1"
        '
        '_button1
        '
        Me._button1.Name = "_button1"
        '
        '_button2
        '
        Me._button2.Name = "_button2"
        '
        '_button3
        '
        Me._button3.Name = "_button3"
        '
        '_button4
        '
        Me._button4.Name = "_button4"
        '
        '_button5
        '
        Me._button5.Name = "_button5"
        '
        '_button6
        '
        Me._button6.Name = "_button6"
        '
        '_button7
        '
        Me._button7.Name = "_button7"
        '
        '_splitContainer1
        '
        Me._splitContainer1.Name = "_splitContainer1"
        '
        '_treeView1
        '
        Me._treeView1.Name = "_treeView1"
        '
        '_rulerBar1
        '
        Me._rulerBar1.Name = "_rulerBar1"
        '
        '_button8
        '
        Me._button8.Name = "_button8"
        '
        '_trackBar1
        '
        Me._trackBar1.Name = "_trackBar1"
        '
        '_panel2
        '
        Me._panel2.Name = "_panel2"
        '
        '_buttonNC1
        '
        Me._buttonNC1.Name = "_buttonNC1"
        '
        '_buttonNC2
        '
        Me._buttonNC2.Name = "_buttonNC2"
        '
        '_panel3
        '
        Me._panel3.Name = "_panel3"
        '
        '_button9
        '
        Me._button9.Name = "_button9"
        '
        '_label1
        '
        Me._label1.Name = "_label1"
        '
        '_button10
        '
        Me._button10.Name = "_button10"
        '
        '_button11
        '
        Me._button11.Name = "_button11"
        '
        '_button12
        '
        Me._button12.Name = "_button12"
        '
        '_button13
        '
        Me._button13.Name = "_button13"
        '
        '_comboBox1
        '
        Me._comboBox1.Name = "_comboBox1"
        '
        '_label2
        '
        Me._label2.Name = "_label2"
        '
        '_menuItem34
        '
        Me._menuItem34.Name = "_menuItem34"
        '
        '_menuItem35
        '
        Me._menuItem35.Name = "_menuItem35"
        '
        '_separator9
        '
        Me._separator9.Name = "_separator9"
        '
        '_menuItem36
        '
        Me._menuItem36.Name = "_menuItem36"
        '
        '_button14
        '
        Me._button14.Name = "_button14"
        '
        '_contextMenu2
        '
        Me._contextMenu2.Name = "_contextMenu2"
        '
        '_copyMenuItem2
        '
        Me._copyMenuItem2.Name = "_copyMenuItem2"
        '
        '_menuItem39
        '
        Me._menuItem39.Name = "_menuItem39"
        '
        '_menuItem41
        '
        Me._menuItem41.Name = "_menuItem41"
        '
        '_button15
        '
        Me._button15.Name = "_button15"
        '
        '_checkBox1
        '
        Me._checkBox1.Name = "_checkBox1"
        '
        '_helpMenuItem2
        '
        Me._helpMenuItem2.Name = "_helpMenuItem2"
        '
        '_button16
        '
        Me._button16.Name = "_button16"
        '
        '_menuItem43
        '
        Me._menuItem43.Name = "_menuItem43"
        '
        '_panel7
        '
        Me._panel7.Name = "_panel7"
        '
        '_panel8
        '
        Me._panel8.Name = "_panel8"
        '
        '_panel9
        '
        Me._panel9.Name = "_panel9"
        '
        '_panel10
        '
        Me._panel10.Name = "_panel10"
        '
        '_panel11
        '
        Me._panel11.Name = "_panel11"
        '
        '_panel12
        '
        Me._panel12.Name = "_panel12"
        '
        '_pictureBox1
        '
        Me._pictureBox1.Name = "_pictureBox1"
        '
        '_panel13
        '
        Me._panel13.Name = "_panel13"
        '
        '_panel14
        '
        Me._panel14.Name = "_panel14"
        '
        '_panel15
        '
        Me._panel15.Name = "_panel15"
        '
        '_panel16
        '
        Me._panel16.Name = "_panel16"
        '
        '_panel17
        '
        Me._panel17.Name = "_panel17"
        '
        '_separator10
        '
        Me._separator10.Name = "_separator10"
        '
        '_menuItem44
        '
        Me._menuItem44.Name = "_menuItem44"
        '
        '_menuItem45
        '
        Me._menuItem45.Name = "_menuItem45"
        '
        '_menuItem46
        '
        Me._menuItem46.Name = "_menuItem46"
        '
        '_panel18
        '
        Me._panel18.Name = "_panel18"
        '
        '_menuItem47
        '
        Me._menuItem47.Name = "_menuItem47"
        '
        '_panel19
        '
        Me._panel19.Name = "_panel19"
        '
        '_button17
        '
        Me._button17.Name = "_button17"
        '
        '_button18
        '
        Me._button18.Name = "_button18"
        '
        '_label3
        '
        Me._label3.Name = "_label3"
        '
        '_label4
        '
        Me._label4.Name = "_label4"
        '
        '_label5
        '
        Me._label5.Name = "_label5"
        '
        '_statusStrip1
        '
        Me._statusStrip1.Name = "_statusStrip1"
        '
        '_panel20
        '
        Me._panel20.Name = "_panel20"
        '
        '_panel21
        '
        Me._panel21.Name = "_panel21"
        '
        '_panel22
        '
        Me._panel22.Name = "_panel22"
        '
        '_panel23
        '
        Me._panel23.Name = "_panel23"
        '
        '_label6
        '
        Me._label6.Name = "_label6"
        '
        '_separator11
        '
        Me._separator11.Name = "_separator11"
        '
        '_separator12
        '
        Me._separator12.Name = "_separator12"
        '
        '_menuItem48
        '
        Me._menuItem48.Name = "_menuItem48"
        '
        '_separator13
        '
        Me._separator13.Name = "_separator13"
        '
        '_outputMenuItem
        '
        Me._outputMenuItem.Name = "_outputMenuItem"
        '
        '_outputSaved2MenuItem
        '
        Me._outputSaved2MenuItem.Name = "_outputSaved2MenuItem"
        '
        '_outputSaved3MenuItem
        '
        Me._outputSaved3MenuItem.Name = "_outputSaved3MenuItem"
        '
        '_outputSaved4MenuItem
        '
        Me._outputSaved4MenuItem.Name = "_outputSaved4MenuItem"
        '
        '_separator15
        '
        Me._separator15.Name = "_separator15"
        '
        '_windowRecentMenuItem
        '
        Me._windowRecentMenuItem.Name = "_windowRecentMenuItem"
        '
        '_separator16
        '
        Me._separator16.Name = "_separator16"
        '
        '_windowLast3MenuItem
        '
        Me._windowLast3MenuItem.Name = "_windowLast3MenuItem"
        '
        '_windowLast4MenuItem
        '
        Me._windowLast4MenuItem.Name = "_windowLast4MenuItem"
        '
        '_windowLast6MenuItem
        '
        Me._windowLast6MenuItem.Name = "_windowLast6MenuItem"
        '
        '_menuItem49
        '
        Me._menuItem49.Name = "_menuItem49"
        '
        '_separator17
        '
        Me._separator17.Name = "_separator17"
        '
        '_separator18
        '
        Me._separator18.Name = "_separator18"
        '
        '_menuItem50
        '
        Me._menuItem50.Name = "_menuItem50"
        '
        '_menuItem51
        '
        Me._menuItem51.Name = "_menuItem51"
        '
        '_menuItem52
        '
        Me._menuItem52.Name = "_menuItem52"
        '
        '_menuItem53
        '
        Me._menuItem53.Name = "_menuItem53"
        '
        '_separator19
        '
        Me._separator19.Name = "_separator19"
        '
        '_label7
        '
        Me._label7.Name = "_label7"
        '
        '_button19
        '
        Me._button19.Name = "_button19"
        '
        '_menuItem54
        '
        Me._menuItem54.Name = "_menuItem54"
        '
        '_separator20
        '
        Me._separator20.Name = "_separator20"
        '
        '_menuItem55
        '
        Me._menuItem55.Name = "_menuItem55"
        '
        '_menuItem56
        '
        Me._menuItem56.Name = "_menuItem56"
        '
        '_separator21
        '
        Me._separator21.Name = "_separator21"
        '
        '_menuItem57
        '
        Me._menuItem57.Name = "_menuItem57"
        '
        '_separator22
        '
        Me._separator22.Name = "_separator22"
        '
        '_separator23
        '
        Me._separator23.Name = "_separator23"
        '
        '_panel24
        '
        Me._panel24.Name = "_panel24"
        '
        '_separator24
        '
        Me._separator24.Name = "_separator24"
        '
        '_separator25
        '
        Me._separator25.Name = "_separator25"
        '
        '_menuItem58
        '
        Me._menuItem58.Name = "_menuItem58"
        '
        '_menuItem59
        '
        Me._menuItem59.Name = "_menuItem59"
        '
        '_menuItem60
        '
        Me._menuItem60.Name = "_menuItem60"
        '
        '_separator26
        '
        Me._separator26.Name = "_separator26"
        '
        '_separator27
        '
        Me._separator27.Name = "_separator27"
        '
        '_separator28
        '
        Me._separator28.Name = "_separator28"
        '
        '_menuItem61
        '
        Me._menuItem61.Name = "_menuItem61"
        '
        '_separator29
        '
        Me._separator29.Name = "_separator29"
        '
        '_menuItem62
        '
        Me._menuItem62.Name = "_menuItem62"
        '
        '_menuItem63
        '
        Me._menuItem63.Name = "_menuItem63"
        '
        '_menuItem64
        '
        Me._menuItem64.Name = "_menuItem64"
        '
        '_separator30
        '
        Me._separator30.Name = "_separator30"
        '
        '_menuItem65
        '
        Me._menuItem65.Name = "_menuItem65"
        '
        '_menuItem66
        '
        Me._menuItem66.Name = "_menuItem66"
        '
        '_separator31
        '
        Me._separator31.Name = "_separator31"
        '
        '_menuItem67
        '
        Me._menuItem67.Name = "_menuItem67"
        '
        '_menuItem68
        '
        Me._menuItem68.Name = "_menuItem68"
        '
        '_menuItem69
        '
        Me._menuItem69.Name = "_menuItem69"
        '
        '_menuItem70
        '
        Me._menuItem70.Name = "_menuItem70"
        '
        '_panel25
        '
        Me._panel25.Name = "_panel25"
        '
        '_panel26
        '
        Me._panel26.Name = "_panel26"
        '
        '_button20
        '
        Me._button20.Name = "_button20"
        '
        '_button21
        '
        Me._button21.Name = "_button21"
        '
        '_button22
        '
        Me._button22.Name = "_button22"
        '
        '_menuItem71
        '
        Me._menuItem71.Name = "_menuItem71"
        '
        '_menuItem72
        '
        Me._menuItem72.Name = "_menuItem72"
        '
        '_separator32
        '
        Me._separator32.Name = "_separator32"
        '
        '_menuItem73
        '
        Me._menuItem73.Name = "_menuItem73"
        '
        '_menuItem74
        '
        Me._menuItem74.Name = "_menuItem74"
        '
        '_separator33
        '
        Me._separator33.Name = "_separator33"
        '
        '_menuItem75
        '
        Me._menuItem75.Name = "_menuItem75"
        '
        '_button23
        '
        Me._button23.Name = "_button23"
        '
        '_menuItem76
        '
        Me._menuItem76.Name = "_menuItem76"
        '
        '_separator34
        '
        Me._separator34.Name = "_separator34"
        '
        '_menuItem77
        '
        Me._menuItem77.Name = "_menuItem77"
        '
        '_separator35
        '
        Me._separator35.Name = "_separator35"
        '
        '_menuItem78
        '
        Me._menuItem78.Name = "_menuItem78"
        '
        '_button24
        '
        Me._button24.Name = "_button24"
        '
        '_button25
        '
        Me._button25.Name = "_button25"
        '
        '_panel27
        '
        Me._panel27.Name = "_panel27"
        '
        '_panel28
        '
        Me._panel28.Name = "_panel28"
        '
        '_panel29
        '
        Me._panel29.Name = "_panel29"
        '
        '_separator36
        '
        Me._separator36.Name = "_separator36"
        '
        '_probCalculatorMenuItem
        '
        Me._probCalculatorMenuItem.Name = "_probCalculatorMenuItem"
        '
        '_separator37
        '
        Me._separator37.Name = "_separator37"
        '
        '_sdEstimatorMenuItem
        '
        Me._sdEstimatorMenuItem.Name = "_sdEstimatorMenuItem"
        '
        '_separator38
        '
        Me._separator38.Name = "_separator38"
        '
        '_orPropMenuItem
        '
        Me._orPropMenuItem.Name = "_orPropMenuItem"
        '
        '_chiSquareMenuItem
        '
        Me._chiSquareMenuItem.Name = "_chiSquareMenuItem"
        '
        '_separator39
        '
        Me._separator39.Name = "_separator39"
        '
        '_survivalConversionMenuItem
        '
        Me._survivalConversionMenuItem.Name = "_survivalConversionMenuItem"
        '
        '_separator40
        '
        Me._separator40.Name = "_separator40"
        '
        '_randomizationListsMenuItem
        '
        Me._randomizationListsMenuItem.Name = "_randomizationListsMenuItem"
        '
        '_simulatorMenuItem
        '
        Me._simulatorMenuItem.Name = "_simulatorMenuItem"
        '
        '_separator41
        '
        Me._separator41.Name = "_separator41"
        '
        '_menuItem79
        '
        Me._menuItem79.Name = "_menuItem79"
        '
        '_macrosHomeMenuItem
        '
        Me._macrosHomeMenuItem.Name = "_macrosHomeMenuItem"
        '
        '_separator42
        '
        Me._separator42.Name = "_separator42"
        '
        '_menuToolsInstallValidation
        '
        Me._menuToolsInstallValidation.Name = "_menuToolsInstallValidation"
        '
        '_menuToolsProcValidation
        '
        Me._menuToolsProcValidation.Name = "_menuToolsProcValidation"
        '
        '_helpInstallValidationMenuItem
        '
        Me._helpInstallValidationMenuItem.Name = "_helpInstallValidationMenuItem"
        '
        '_helpProcValidationMenuItem
        '
        Me._helpProcValidationMenuItem.Name = "_helpProcValidationMenuItem"
        '
        '_menuItem80
        '
        Me._menuItem80.Name = "_menuItem80"
        '
        '_menuItem81
        '
        Me._menuItem81.Name = "_menuItem81"
        '
        '_menuItem82
        '
        Me._menuItem82.Name = "_menuItem82"
        '
        '_menuItem83
        '
        Me._menuItem83.Name = "_menuItem83"
        '
        '_menuItem84
        '
        Me._menuItem84.Name = "_menuItem84"
        '
        '_appZoomMenuItem
        '
        Me._appZoomMenuItem.Name = "_appZoomMenuItem"
        '
        '_menuItem86
        '
        Me._menuItem86.Name = "_menuItem86"
        '
        '_recentListMenu
        '
        Me._recentListMenu.Name = "_recentListMenu"
        '
        '_favoritesListMenu
        '
        Me._favoritesListMenu.Name = "_favoritesListMenu"
        '
        '_currentsListMenu
        '
        Me._currentsListMenu.Name = "_currentsListMenu"
        '
        'OutputFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.ToolPanel)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "OutputFrm"
        Me.EditContextMenu.ResumeLayout(False)
        CType(Me.Thumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationPanel.ResumeLayout(False)
        Me.NavigationPanel.PerformLayout()
        Me.ZoomPanel.ResumeLayout(False)
        Me.ZoomPanel.PerformLayout()
        Me.RulerPanel.ResumeLayout(False)
        Me.RulerPanel.PerformLayout()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolPanel.ResumeLayout(False)
        Me.ToolPanel.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.OutputContextMenu.ResumeLayout(False)
        Me._splitContainer1.Panel1.ResumeLayout(False)
        Me._splitContainer1.Panel2.ResumeLayout(False)
        CType(Me._splitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._splitContainer1.ResumeLayout(False)
        CType(Me._trackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
