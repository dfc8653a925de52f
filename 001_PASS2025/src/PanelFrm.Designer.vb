Partial Class PanelFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents ToolsMenu As ToolStripMenuItem
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents EditMenu As ToolStripMenuItem
    Friend WithEvents ViewMenu As ToolStripMenuItem
    Friend WithEvents FirstSeparator As ToolStripSeparator
    Friend WithEvents ExportMenu As ToolStripMenuItem
    Friend WithEvents SecondSeparator As ToolStripSeparator
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents AboutMenu As ToolStripMenuItem
    Friend WithEvents ExitMenu As ToolStripMenuItem
    Friend WithEvents ToolbarPanel As GALVITRO2.PanelNC
    Friend WithEvents NewButton As GALVITRO2.ButtonOrange
    Friend WithEvents ToolbarSeparator1 As ToolStripSeparator
    Friend WithEvents ToolbarSeparator2 As ToolStripSeparator
    Friend WithEvents OpenButton As GALVITRO2.ButtonOrange
    Friend WithEvents SaveButton As GALVITRO2.ButtonOrange
    Friend WithEvents PrintButton As GALVITRO2.ButtonOrange
    Friend WithEvents CopyButton As GALVITRO2.ButtonOrange
    Friend WithEvents HelpToolTip As ToolTip
    Friend WithEvents UndoButton As GALVITRO2.ButtonOrange
    Friend WithEvents RedoButton As GALVITRO2.ButtonOrange
    Public WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents RecentMenuItem As ToolStripMenuItem
    Public WithEvents RecentButton As GALVITRO2.DropDownButtonOrange
    Public WithEvents FavoritesButton As GALVITRO2.DropDownButtonOrange
    Public WithEvents Menu_Tools_Simulator As ToolStripMenuItem
    Public WithEvents Menu_Tools_Spreadsheet As ToolStripMenuItem
    Friend WithEvents ToolsSeparator1 As ToolStripSeparator
    Public WithEvents Menu_Tools_ChiSquare As ToolStripMenuItem
    Public WithEvents Menu_Tools_ORProp As ToolStripMenuItem
    Public WithEvents Menu_Tools_SDEstimator As ToolStripMenuItem
    Public WithEvents Menu_Tools_SurvivalConversion As ToolStripMenuItem
    Friend WithEvents ToolsSeparator2 As ToolStripSeparator
    Public WithEvents Menu_Tools_ProbCalculator As ToolStripMenuItem
    Friend WithEvents RunButton As GALVITRO2.ButtonOrange
    Friend WithEvents InputPanel As GALVITRO2.PanelNC
    Friend WithEvents OutputPanel As GALVITRO2.PanelNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonOrange
    Friend WithEvents MainSplitContainer As GALVITRO2.SplitContainerNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents InputTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents UnitComboBox As GALVITRO2.ComboBoxNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ResultListBox As GALVITRO2.ListBoxNC
    Friend WithEvents ShowGraphCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents CurvedPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Public WithEvents RichTextBox_Notes As RichTextBox
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightCurvedPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents DetailsPanel As GALVITRO2.PanelNC
    Friend WithEvents SummaryPanel As GALVITRO2.PanelNC
    Friend WithEvents HeaderPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents SidebarPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents ChartPanel As GALVITRO2.PanelNC
    Friend WithEvents GridPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents LegendPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents ButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents LogoPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents LayoutTable As TableLayoutPanel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.MainPanel2 = New GALVITRO2.PanelNC()
        Me.GreenButton = New GALVITRO2.ButtonGreen()
        Me.RedButton = New GALVITRO2.ButtonRed()
        Me.MacrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsExtraItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentButton = New GALVITRO2.DropDownButtonOrange()
        Me.ContentPanel2 = New GALVITRO2.PanelNC()
        Me.CurvedContentPanel = New GALVITRO2.PanelCurvedNC()
        Me.StatusLabel2 = New GALVITRO2.LabelNC()
        Me.InfoLabel = New GALVITRO2.LabelNC()
        Me.BottomStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Macros_Home = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Macros_Play = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleLabel2 = New GALVITRO2.LabelNC()
        Me.RunMacroItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickStartItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_ThisProc = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_LicenseKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_GuideMe_Start = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_GuideMe_Forward = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_GuideMe_Backward = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_LoadExample = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpMoreItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_ProcWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_MoreHelp_QuickStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_MoreHelp_References = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Citation = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Updates = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_PurchaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_PASSHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_Output = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputGallery = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSpreadsheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_OutputSaved1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_OutputSaved5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsLegacyItem = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_Favorites = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Recent = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Window_Last1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Last6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowLegacyItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_Means2Sm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsExtraMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsSeparatorThree = New System.Windows.Forms.ToolStripSeparator()
        Me.ModeRadioButton = New GALVITRO2.RadioButtonNC()
        Me.ModePanel = New GALVITRO2.PanelNC()
        Me.ModeLabel = New GALVITRO2.LabelNC()
        Me.OptionsPanel2 = New GALVITRO2.PanelNC()
        Me.OptionButtonOne = New GALVITRO2.ButtonOrange()
        Me.OptionButtonTwo = New GALVITRO2.ButtonOrange()
        Me.OptionButtonThree = New GALVITRO2.ButtonOrange()
        Me.OptionCurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.OptionButtonFour = New GALVITRO2.ButtonOrange()
        Me.OptionButtonFive = New GALVITRO2.ButtonOrange()
        Me.OptionButtonSix = New GALVITRO2.ButtonOrange()
        Me.FirstSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContentPanel4 = New GALVITRO2.PanelNC()
        Me.SidePanel2 = New GALVITRO2.PanelNC()
        Me.PopupButton = New GALVITRO2.DropDownButtonOrangeCustomPopup()
        Me.ToolbarPanel3 = New GALVITRO2.PanelNC()
        Me.NotesCheckBox = New GALVITRO2.CheckBoxNC()
        Me.Menu_Window_Assurance = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssuranceButton = New GALVITRO2.DropDownButtonOrange()
        Me.MultiArmButton = New GALVITRO2.DropDownButtonOrange()
        Me.Menu_Window_MultiArm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_View_AppZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ClickMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeButton = New GALVITRO2.ButtonOrange()
        Me.ContentSplitter = New GALVITRO2.SplitContainerNC()
        Me.UpperPanel = New GALVITRO2.PanelNC()
        Me.CurvedPanel2 = New GALVITRO2.PanelCurvedNC()
        Me.NavigationButton = New GALVITRO2.ButtonNC()
        Me.ActionButton = New GALVITRO2.ButtonOrange()
        Me.ConfirmButton = New GALVITRO2.ButtonOrange()
        Me.LowerPanel = New GALVITRO2.PanelNC()
        Me.CancelButton2 = New GALVITRO2.ButtonOrange()
        Me.FooterPanel2 = New GALVITRO2.PanelNC()
        Me.HeaderPanel2 = New GALVITRO2.PanelNC()
        Me.TitleLabel3 = New GALVITRO2.LabelNC()
        Me.ContentPanel3 = New GALVITRO2.PanelNC()
        Me.StatusLabel3 = New GALVITRO2.LabelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.GridPanel2 = New GALVITRO2.PanelNC()
        Me.RoundedPanel = New GALVITRO2.PanelCurvedNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.SaveButton2 = New GALVITRO2.ButtonOrange()
        Me.ToolbarPanel2 = New GALVITRO2.PanelNC()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.ExportButton = New GALVITRO2.ButtonOrange()
        Me.PrintButton2 = New GALVITRO2.ButtonOrange()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FileMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_KappaEst = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_DemoVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_FeaturesVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortcutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextButton = New GALVITRO2.ButtonOrange()
        Me.Menu_Help_Videos_ThisProcVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcVideoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Alpha_PurchaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Alpha = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackButton = New GALVITRO2.ButtonOrange()
        Me.AlphaSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.LicenseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValidationSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ProcedureSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_Validation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_InstallValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_ProcValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_ValidateThisProc = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_ProcValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_InstallValidationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.WindowSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_RandomizationLists = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Procedures = New System.Windows.Forms.ToolStripMenuItem()
        Me.bimr = New System.Windows.Forms.Control()
        Me.biko = New GALVITRO2.ButtonNC()
        Me.bija = New System.Windows.Forms.ToolStripMenuItem()
        Me.biln = New System.Windows.Forms.ToolStripMenuItem()
        Me.bilo = New System.Windows.Forms.ToolStripMenuItem()
        Me.bimm = New System.Windows.Forms.ToolStripMenuItem()
        Me.binz = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarPanel = New GALVITRO2.PanelNC()
        Me.NewButton = New GALVITRO2.ButtonOrange()
        Me.ToolbarSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolbarSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenButton = New GALVITRO2.ButtonOrange()
        Me.SaveButton = New GALVITRO2.ButtonOrange()
        Me.PrintButton = New GALVITRO2.ButtonOrange()
        Me.CopyButton = New GALVITRO2.ButtonOrange()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.UndoButton = New GALVITRO2.ButtonOrange()
        Me.RedoButton = New GALVITRO2.ButtonOrange()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.RecentMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentButton = New GALVITRO2.DropDownButtonOrange()
        Me.FavoritesButton = New GALVITRO2.DropDownButtonOrange()
        Me.Menu_Tools_Simulator = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_Spreadsheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_ChiSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_ORProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_SDEstimator = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools_SurvivalConversion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Tools_ProbCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunButton = New GALVITRO2.ButtonOrange()
        Me.InputPanel = New GALVITRO2.PanelNC()
        Me.OutputPanel = New GALVITRO2.PanelNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.BrowseButton = New GALVITRO2.ButtonOrange()
        Me.MainSplitContainer = New GALVITRO2.SplitContainerNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.InputTextBox = New GALVITRO2.TextBoxNC()
        Me.UnitComboBox = New GALVITRO2.ComboBoxNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.ResultListBox = New GALVITRO2.ListBoxNC()
        Me.ShowGraphCheckBox = New GALVITRO2.CheckBoxNC()
        Me.CurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightCurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.DetailsPanel = New GALVITRO2.PanelNC()
        Me.SummaryPanel = New GALVITRO2.PanelNC()
        Me.HeaderPanel = New GALVITRO2.PanelCurvedNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.SidebarPanel = New GALVITRO2.PanelCurvedNC()
        Me.ChartPanel = New GALVITRO2.PanelNC()
        Me.GridPanel = New GALVITRO2.PanelCurvedNC()
        Me.LegendPanel = New GALVITRO2.PanelCurvedNC()
        Me.ButtonsPanel = New GALVITRO2.PanelNC()
        Me.LogoPictureBox = New GALVITRO2.PictureBoxNC()
        Me.LayoutTable = New System.Windows.Forms.TableLayoutPanel()
        Me.MenuItemNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFileOther = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelToolbar = New GALVITRO2.PanelNC()
        Me.ButtonToolbarOne = New GALVITRO2.ButtonOrange()
        Me.SeparatorEdit1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorEdit2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonToolbarTwo = New GALVITRO2.ButtonOrange()
        Me.ButtonToolbarThree = New GALVITRO2.ButtonOrange()
        Me.ButtonToolbarFour = New GALVITRO2.ButtonOrange()
        Me.ButtonToolbarFive = New GALVITRO2.ButtonOrange()
        Me.ButtonToolbarSix = New GALVITRO2.ButtonOrange()
        Me.ButtonToolbarSeven = New GALVITRO2.ButtonOrange()
        Me.MenuItemView = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemToolsSimulator = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemToolsSpreadsheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorTools1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemToolsChiSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemToolsOrProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemToolsSdEstimator = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemToolsSurvivalConversion = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorTools2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemToolsProbCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonToolsOne = New GALVITRO2.ButtonOrange()
        Me.LabelStatus1 = New GALVITRO2.LabelNC()
        Me.ComboBoxInput = New GALVITRO2.ComboBoxNC()
        Me.ButtonInput1 = New GALVITRO2.ButtonNC()
        Me.ListBoxInput = New GALVITRO2.ListBoxNC()
        Me.CheckBoxInput = New GALVITRO2.CheckBoxNC()
        Me.PanelCurvedInput = New GALVITRO2.PanelCurvedNC()
        Me.LabelInput2 = New GALVITRO2.LabelNC()
        Me.RichTextBoxNotes = New System.Windows.Forms.RichTextBox()
        Me.PanelCurvedNotes = New GALVITRO2.PanelCurvedNC()
        Me.PanelNotesHost = New GALVITRO2.PanelNC()
        Me.PanelHeader2 = New GALVITRO2.PanelNC()
        Me.PanelHeader3 = New GALVITRO2.PanelNC()
        Me.PanelCurved1 = New GALVITRO2.PanelCurvedNC()
        Me.PanelCurved2 = New GALVITRO2.PanelCurvedNC()
        Me.PanelRun = New GALVITRO2.PanelNC()
        Me.ButtonGreen1 = New GALVITRO2.ButtonGreen()
        Me.ButtonRed1 = New GALVITRO2.ButtonRed()
        Me.MenuItemOther1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOther2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelCurrent1 = New GALVITRO2.PanelNC()
        Me.PanelCurvedCurrent = New GALVITRO2.PanelCurvedNC()
        Me.LabelCurrent1 = New GALVITRO2.LabelNC()
        Me.LabelCurrent2 = New GALVITRO2.LabelNC()
        Me.StatusStripMain = New System.Windows.Forms.StatusStrip()
        Me.MenuItemWindow1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMacrosHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelStatus2 = New GALVITRO2.LabelNC()
        Me.MenuItemHelp1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelp2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelpSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelpLicenseKey = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemGuideStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemGuideForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemGuideBackward = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelpLoadExample = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorHelp1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemHelpMore = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelpProcWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemQuickStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemReferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorHelp2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemCitation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorHelp3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemPurchaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemWindow2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemPassHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorWindow1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemWindowOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorWindow3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemExtra1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorExtra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemExtra = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorExtra = New System.Windows.Forms.ToolStripSeparator()
        Me.RadioButtonExtra1 = New GALVITRO2.RadioButtonNC()
        Me.PanelExtra1 = New GALVITRO2.PanelNC()
        Me.LabelExtra1 = New GALVITRO2.LabelNC()
        Me.PanelExtra2 = New GALVITRO2.PanelNC()
        Me.ButtonExtra1 = New GALVITRO2.ButtonOrange()
        Me.ButtonExtra2 = New GALVITRO2.ButtonOrange()
        Me.ButtonExtra3 = New GALVITRO2.ButtonOrange()
        Me.PanelCurvedExtra1 = New GALVITRO2.PanelCurvedNC()
        Me.ButtonExtra4 = New GALVITRO2.ButtonOrange()
        Me.ButtonExtra5 = New GALVITRO2.ButtonOrange()
        Me.ButtonExtra6 = New GALVITRO2.ButtonOrange()
        Me.SeparatorExtra2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemExtra2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonExtra7 = New GALVITRO2.ButtonOrange()
        Me.SplitContainerExtra = New GALVITRO2.SplitContainerNC()
        Me.PanelExtra3 = New GALVITRO2.PanelNC()
        Me.PanelCurvedExtra2 = New GALVITRO2.PanelCurvedNC()
        Me.ButtonNCExtra = New GALVITRO2.ButtonNC()
        Me.ButtonExtra8 = New GALVITRO2.ButtonOrange()
        Me.ButtonOrangeI = New GALVITRO2.ButtonOrange()
        Me.PanelExtra4 = New GALVITRO2.PanelNC()
        Me.ButtonExtra9 = New GALVITRO2.ButtonOrange()
        Me.PanelSecondary3 = New GALVITRO2.PanelNC()
        Me.PanelSecondary4 = New GALVITRO2.PanelNC()
        Me.LabelSecondary1 = New GALVITRO2.LabelNC()
        Me.PanelSecondary5 = New GALVITRO2.PanelNC()
        Me.LabelSecondary2 = New GALVITRO2.LabelNC()
        Me.PanelSecondary6 = New GALVITRO2.PanelNC()
        Me.PanelSecondary7 = New GALVITRO2.PanelNC()
        Me.PanelCurvedSecondary = New GALVITRO2.PanelCurvedNC()
        Me.LabelSecondary3 = New GALVITRO2.LabelNC()
        Me.ButtonSecondary1 = New GALVITRO2.ButtonOrange()
        Me.PanelSecondary8 = New GALVITRO2.PanelNC()
        Me.LabelSecondary4 = New GALVITRO2.LabelNC()
        Me.ButtonSecondary2 = New GALVITRO2.ButtonOrange()
        Me.ButtonSecondary3 = New GALVITRO2.ButtonOrange()
        Me.SeparatorMisc1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMisc2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorMisc2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMisc4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorMisc3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMisc7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorMisc4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMisc10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonMisc1 = New GALVITRO2.ButtonOrange()
        Me.MenuItemMisc14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonMisc2 = New GALVITRO2.ButtonOrange()
        Me.SeparatorMisc5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMisc15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorMisc6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorMisc7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorMisc8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorMisc9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorMisc10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorMisc11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeparatorMisc12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelMisc1 = New GALVITRO2.PanelNC()
        Me.PanelMisc2 = New GALVITRO2.PanelNC()
        Me.DropDownButtonMisc = New GALVITRO2.DropDownButtonOrangeCustomPopup()
        Me.PanelMisc3 = New GALVITRO2.PanelNC()
        Me.CheckBoxMisc = New GALVITRO2.CheckBoxNC()
        Me.SeparatorMisc13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemMisc17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMisc21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_Assurance_Proc = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Window_MultiArm_Proc = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.ContentSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentSplitter.Panel1.SuspendLayout()
        Me.ContentSplitter.Panel2.SuspendLayout()
        Me.ContentSplitter.SuspendLayout()
        Me.ToolbarPanel.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerExtra.Panel1.SuspendLayout()
        Me.SplitContainerExtra.Panel2.SuspendLayout()
        Me.SplitContainerExtra.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel2
        '
        Me.MainPanel2.Name = "MainPanel2"
        '
        'GreenButton
        '
        Me.GreenButton.Name = "GreenButton"
        '
        'RedButton
        '
        Me.RedButton.Name = "RedButton"
        '
        'MacrosMenuItem
        '
        Me.MacrosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_Macros_Home, Me.Menu_Tools_Macros_Play})
        Me.MacrosMenuItem.Name = "MacrosMenuItem"
        '
        'ToolsExtraItem
        '
        Me.ToolsExtraItem.Name = "ToolsExtraItem"
        '
        'CurrentButton
        '
        Me.CurrentButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentButton.Name = "CurrentButton"
        Me.CurrentButton.Size = New System.Drawing.Size(70, 38)
        Me.CurrentButton.TabIndex = 9
        Me.CurrentButton.UseVisualStyleBackColor = False
        '
        'ContentPanel2
        '
        Me.ContentPanel2.Name = "ContentPanel2"
        '
        'CurvedContentPanel
        '
        Me.CurvedContentPanel.Name = "CurvedContentPanel"
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Name = "StatusLabel2"
        '
        'InfoLabel
        '
        Me.InfoLabel.Name = "InfoLabel"
        '
        'BottomStatusStrip
        '
        Me.BottomStatusStrip.Name = "BottomStatusStrip"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Name = "FileMenuItem"
        '
        'Menu_Tools_Macros_Home
        '
        Me.Menu_Tools_Macros_Home.Name = "Menu_Tools_Macros_Home"
        '
        'Menu_Tools_Macros_Play
        '
        Me.Menu_Tools_Macros_Play.Name = "Menu_Tools_Macros_Play"
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Name = "TitleLabel2"
        '
        'RunMacroItem
        '
        Me.RunMacroItem.Name = "RunMacroItem"
        '
        'QuickStartItem
        '
        Me.QuickStartItem.Name = "QuickStartItem"
        '
        'Menu_Tools
        '
        Me.Menu_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MacrosMenuItem, Me.ToolsSeparator1, Me.Menu_Tools_Means2Sm, Me.Menu_Tools_KappaEst, Me.Menu_Tools_Validation, Me.Menu_Tools_InstallValidationTool, Me.Menu_Tools_ProcValidationTool, Me.Menu_Tools_ValidateThisProc, Me.Menu_Tools_RandomizationLists, Me.Menu_Tools_Simulator, Me.Menu_Tools_Spreadsheet, Me.Menu_Tools_ChiSquare, Me.Menu_Tools_ORProp, Me.Menu_Tools_SDEstimator, Me.Menu_Tools_SurvivalConversion, Me.Menu_Tools_ProbCalculator})
        Me.Menu_Tools.Name = "Menu_Tools"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMoreItem, Me.Menu_Help_ThisProc, Me.Menu_Help_About, Me.Menu_Help_Support, Me.Menu_Help_LicenseKey, Me.Menu_Help_GuideMe_Start, Me.Menu_Help_GuideMe_Forward, Me.Menu_Help_GuideMe_Backward, Me.Menu_Help_LoadExample, Me.Menu_Help_ProcWindow, Me.Menu_Help_Citation, Me.Menu_Help_Updates, Me.Menu_Help_PurchaseInfo, Me.Menu_Help_DemoVideo, Me.Menu_Help_FeaturesVideo, Me.Menu_Help_Videos_ThisProcVideo, Me.Menu_Help_ProcValidationTool, Me.Menu_Help_InstallValidationTool})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'Menu_Help_ThisProc
        '
        Me.Menu_Help_ThisProc.Name = "Menu_Help_ThisProc"
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Name = "Menu_Help_About"
        '
        'Menu_Help_Support
        '
        Me.Menu_Help_Support.Name = "Menu_Help_Support"
        '
        'Menu_Help_LicenseKey
        '
        Me.Menu_Help_LicenseKey.Name = "Menu_Help_LicenseKey"
        '
        'Menu_Help_GuideMe_Start
        '
        Me.Menu_Help_GuideMe_Start.Name = "Menu_Help_GuideMe_Start"
        '
        'Menu_Help_GuideMe_Forward
        '
        Me.Menu_Help_GuideMe_Forward.Name = "Menu_Help_GuideMe_Forward"
        '
        'Menu_Help_GuideMe_Backward
        '
        Me.Menu_Help_GuideMe_Backward.Name = "Menu_Help_GuideMe_Backward"
        '
        'Menu_Help_LoadExample
        '
        Me.Menu_Help_LoadExample.Name = "Menu_Help_LoadExample"
        '
        'ToolsSeparator
        '
        Me.ToolsSeparator.Name = "ToolsSeparator"
        '
        'HelpMoreItem
        '
        Me.HelpMoreItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_MoreHelp_QuickStart, Me.Menu_Help_MoreHelp_References})
        Me.HelpMoreItem.Name = "HelpMoreItem"
        '
        'Menu_Help_ProcWindow
        '
        Me.Menu_Help_ProcWindow.Name = "Menu_Help_ProcWindow"
        '
        'Menu_Help_MoreHelp_QuickStart
        '
        Me.Menu_Help_MoreHelp_QuickStart.Name = "Menu_Help_MoreHelp_QuickStart"
        '
        'Menu_Help_MoreHelp_References
        '
        Me.Menu_Help_MoreHelp_References.Name = "Menu_Help_MoreHelp_References"
        '
        'HelpSeparatorOne
        '
        Me.HelpSeparatorOne.Name = "HelpSeparatorOne"
        '
        'Menu_Help_Citation
        '
        Me.Menu_Help_Citation.Name = "Menu_Help_Citation"
        '
        'HelpSeparatorTwo
        '
        Me.HelpSeparatorTwo.Name = "HelpSeparatorTwo"
        '
        'Menu_Help_Updates
        '
        Me.Menu_Help_Updates.Name = "Menu_Help_Updates"
        '
        'Menu_Help_PurchaseInfo
        '
        Me.Menu_Help_PurchaseInfo.Name = "Menu_Help_PurchaseInfo"
        '
        'WindowMenuItem
        '
        Me.WindowMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Window_PASSHome, Me.Menu_Window_Output, Me.Menu_Window_OutputGallery, Me.Menu_Window_OutputSpreadsheet, Me.Menu_Window_Separator2, Me.Menu_Window_OutputSaved1, Me.Menu_Window_OutputSaved2, Me.Menu_Window_OutputSaved3, Me.Menu_Window_OutputSaved4, Me.Menu_Window_OutputSaved5, Me.Menu_Window_Favorites, Me.Menu_Window_Recent, Me.Menu_Window_Separator, Me.Menu_Window_Last1, Me.Menu_Window_Last2, Me.Menu_Window_Last3, Me.Menu_Window_Last4, Me.Menu_Window_Last5, Me.Menu_Window_Last6, Me.Menu_Window_Assurance, Me.Menu_Window_MultiArm})
        Me.WindowMenuItem.Name = "WindowMenuItem"
        '
        'Menu_Window_PASSHome
        '
        Me.Menu_Window_PASSHome.Name = "Menu_Window_PASSHome"
        '
        'WindowSeparatorOne
        '
        Me.WindowSeparatorOne.Name = "WindowSeparatorOne"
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
        'ToolsLegacyItem
        '
        Me.ToolsLegacyItem.Name = "ToolsLegacyItem"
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
        'WindowLegacyItem
        '
        Me.WindowLegacyItem.Name = "WindowLegacyItem"
        '
        'ToolsSeparatorTwo
        '
        Me.ToolsSeparatorTwo.Name = "ToolsSeparatorTwo"
        '
        'Menu_Tools_Means2Sm
        '
        Me.Menu_Tools_Means2Sm.Name = "Menu_Tools_Means2Sm"
        '
        'ToolsExtraMenu
        '
        Me.ToolsExtraMenu.Name = "ToolsExtraMenu"
        '
        'ToolsSeparatorThree
        '
        Me.ToolsSeparatorThree.Name = "ToolsSeparatorThree"
        '
        'ModeRadioButton
        '
        Me.ModeRadioButton.Name = "ModeRadioButton"
        '
        'ModePanel
        '
        Me.ModePanel.Name = "ModePanel"
        '
        'ModeLabel
        '
        Me.ModeLabel.Name = "ModeLabel"
        '
        'OptionsPanel2
        '
        Me.OptionsPanel2.Name = "OptionsPanel2"
        '
        'OptionButtonOne
        '
        Me.OptionButtonOne.Name = "OptionButtonOne"
        '
        'OptionButtonTwo
        '
        Me.OptionButtonTwo.Name = "OptionButtonTwo"
        '
        'OptionButtonThree
        '
        Me.OptionButtonThree.Name = "OptionButtonThree"
        '
        'OptionCurvedPanel
        '
        Me.OptionCurvedPanel.Name = "OptionCurvedPanel"
        '
        'OptionButtonFour
        '
        Me.OptionButtonFour.Name = "OptionButtonFour"
        '
        'OptionButtonFive
        '
        Me.OptionButtonFive.Name = "OptionButtonFive"
        '
        'OptionButtonSix
        '
        Me.OptionButtonSix.Name = "OptionButtonSix"
        '
        'FirstSeparator2
        '
        Me.FirstSeparator2.Name = "FirstSeparator2"
        '
        'ContentPanel4
        '
        Me.ContentPanel4.Name = "ContentPanel4"
        '
        'SidePanel2
        '
        Me.SidePanel2.Name = "SidePanel2"
        '
        'PopupButton
        '
        Me.PopupButton.Name = "PopupButton"
        '
        'ToolbarPanel3
        '
        Me.ToolbarPanel3.Name = "ToolbarPanel3"
        '
        'NotesCheckBox
        '
        Me.NotesCheckBox.Name = "NotesCheckBox"
        '
        'Menu_Window_Assurance
        '
        Me.Menu_Window_Assurance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Window_Assurance_Proc})
        Me.Menu_Window_Assurance.Name = "Menu_Window_Assurance"
        '
        'AssuranceButton
        '
        Me.AssuranceButton.Name = "AssuranceButton"
        '
        'MultiArmButton
        '
        Me.MultiArmButton.Name = "MultiArmButton"
        '
        'Menu_Window_MultiArm
        '
        Me.Menu_Window_MultiArm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Window_MultiArm_Proc})
        Me.Menu_Window_MultiArm.Name = "Menu_Window_MultiArm"
        '
        'SecondSeparator2
        '
        Me.SecondSeparator2.Name = "SecondSeparator2"
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Name = "FirstMenuItem"
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.Name = "SecondMenuItem"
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
        'Menu_View_AppZoom
        '
        Me.Menu_View_AppZoom.Name = "Menu_View_AppZoom"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_View_AppZoom})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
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
        'MainSeparator
        '
        Me.MainSeparator.Name = "MainSeparator"
        '
        'ClickMenuItem
        '
        Me.ClickMenuItem.Name = "ClickMenuItem"
        '
        'OrangeButton
        '
        Me.OrangeButton.Name = "OrangeButton"
        '
        'ContentSplitter
        '
        Me.ContentSplitter.Panel1.Controls.Add(Me.InputPanel)
        Me.ContentSplitter.Panel1.Controls.Add(Me.HeaderPanel)
        Me.ContentSplitter.Panel2.Controls.Add(Me.RichTextBox_Notes)
        Me.ContentSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentSplitter.Name = "ContentSplitter"
        Me.ContentSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.ContentSplitter.Size = New System.Drawing.Size(856, 668)
        Me.ContentSplitter.SplitterDistance = 480
        Me.ContentSplitter.TabIndex = 0
        '
        'UpperPanel
        '
        Me.UpperPanel.Name = "UpperPanel"
        '
        'CurvedPanel2
        '
        Me.CurvedPanel2.Name = "CurvedPanel2"
        '
        'NavigationButton
        '
        Me.NavigationButton.Name = "NavigationButton"
        '
        'ActionButton
        '
        Me.ActionButton.Name = "ActionButton"
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Name = "ConfirmButton"
        '
        'LowerPanel
        '
        Me.LowerPanel.Name = "LowerPanel"
        '
        'CancelButton2
        '
        Me.CancelButton2.Name = "CancelButton2"
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Name = "FooterPanel2"
        '
        'HeaderPanel2
        '
        Me.HeaderPanel2.Name = "HeaderPanel2"
        '
        'TitleLabel3
        '
        Me.TitleLabel3.Name = "TitleLabel3"
        '
        'ContentPanel3
        '
        Me.ContentPanel3.Name = "ContentPanel3"
        '
        'StatusLabel3
        '
        Me.StatusLabel3.Name = "StatusLabel3"
        '
        'SidePanel
        '
        Me.SidePanel.Name = "SidePanel"
        '
        'GridPanel2
        '
        Me.GridPanel2.Name = "GridPanel2"
        '
        'RoundedPanel
        '
        Me.RoundedPanel.Name = "RoundedPanel"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Name = "DescriptionLabel"
        '
        'SaveButton2
        '
        Me.SaveButton2.Name = "SaveButton2"
        '
        'ToolbarPanel2
        '
        Me.ToolbarPanel2.Name = "ToolbarPanel2"
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Name = "CaptionLabel"
        '
        'ExportButton
        '
        Me.ExportButton.Name = "ExportButton"
        '
        'PrintButton2
        '
        Me.PrintButton2.Name = "PrintButton2"
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = "FileSeparator"
        '
        'FileMenuItem2
        '
        Me.FileMenuItem2.Name = "FileMenuItem2"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        '
        'EditSeparator
        '
        Me.EditSeparator.Name = "EditSeparator"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        '
        'UndoMenuItem
        '
        Me.UndoMenuItem.Name = "UndoMenuItem"
        '
        'RedoMenuItem
        '
        Me.RedoMenuItem.Name = "RedoMenuItem"
        '
        'ViewSeparator
        '
        Me.ViewSeparator.Name = "ViewSeparator"
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = "ViewMenuItem"
        '
        'ZoomMenuItem
        '
        Me.ZoomMenuItem.Name = "ZoomMenuItem"
        '
        'FitMenuItem
        '
        Me.FitMenuItem.Name = "FitMenuItem"
        '
        'ReportSeparator
        '
        Me.ReportSeparator.Name = "ReportSeparator"
        '
        'Menu_Tools_KappaEst
        '
        Me.Menu_Tools_KappaEst.Name = "Menu_Tools_KappaEst"
        '
        'ReportMenuItem
        '
        Me.ReportMenuItem.Name = "ReportMenuItem"
        '
        'Menu_Help_DemoVideo
        '
        Me.Menu_Help_DemoVideo.Name = "Menu_Help_DemoVideo"
        '
        'Menu_Help_FeaturesVideo
        '
        Me.Menu_Help_FeaturesVideo.Name = "Menu_Help_FeaturesVideo"
        '
        'LanguageMenuItem
        '
        Me.LanguageMenuItem.Name = "LanguageMenuItem"
        '
        'ThemeMenuItem
        '
        Me.ThemeMenuItem.Name = "ThemeMenuItem"
        '
        'ShortcutMenuItem
        '
        Me.ShortcutMenuItem.Name = "ShortcutMenuItem"
        '
        'NextButton
        '
        Me.NextButton.Name = "NextButton"
        '
        'Menu_Help_Videos_ThisProcVideo
        '
        Me.Menu_Help_Videos_ThisProcVideo.Name = "Menu_Help_Videos_ThisProcVideo"
        '
        'ProcVideoMenuItem
        '
        Me.ProcVideoMenuItem.Name = "ProcVideoMenuItem"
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
        'BackButton
        '
        Me.BackButton.Name = "BackButton"
        '
        'AlphaSeparator
        '
        Me.AlphaSeparator.Name = "AlphaSeparator"
        '
        'LicenseMenuItem
        '
        Me.LicenseMenuItem.Name = "LicenseMenuItem"
        '
        'ActivationMenuItem
        '
        Me.ActivationMenuItem.Name = "ActivationMenuItem"
        '
        'ValidationSeparator
        '
        Me.ValidationSeparator.Name = "ValidationSeparator"
        '
        'SettingsSeparator
        '
        Me.SettingsSeparator.Name = "SettingsSeparator"
        '
        'ProcedureSeparator
        '
        Me.ProcedureSeparator.Name = "ProcedureSeparator"
        '
        'ExitSeparator
        '
        Me.ExitSeparator.Name = "ExitSeparator"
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
        'Menu_Tools_ValidateThisProc
        '
        Me.Menu_Tools_ValidateThisProc.Name = "Menu_Tools_ValidateThisProc"
        '
        'Menu_Help_ProcValidationTool
        '
        Me.Menu_Help_ProcValidationTool.Name = "Menu_Help_ProcValidationTool"
        '
        'Menu_Help_InstallValidationTool
        '
        Me.Menu_Help_InstallValidationTool.Name = "Menu_Help_InstallValidationTool"
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "HelpSeparator"
        '
        'WindowSeparator
        '
        Me.WindowSeparator.Name = "WindowSeparator"
        '
        'Menu_Tools_RandomizationLists
        '
        Me.Menu_Tools_RandomizationLists.Name = "Menu_Tools_RandomizationLists"
        '
        'Menu_Procedures
        '
        Me.Menu_Procedures.Name = "Menu_Procedures"
        '
        'bimr
        '
        Me.bimr.Name = "bimr"
        '
        'biko
        '
        Me.biko.Name = "biko"
        '
        'bija
        '
        Me.bija.Name = "bija"
        '
        'biln
        '
        Me.biln.Name = "biln"
        '
        'bilo
        '
        Me.bilo.Name = "bilo"
        '
        'bimm
        '
        Me.bimm.Name = "bimm"
        '
        'binz
        '
        Me.binz.Name = "binz"
        '
        'MainPanel
        '
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Name = "MainPanel"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.Name = "ToolsMenu"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMenu, Me.FirstSeparator, Me.RecentMenuItem, Me.SecondSeparator, Me.ExitMenu})
        Me.FileMenu.Name = "FileMenu"
        '
        'EditMenu
        '
        Me.EditMenu.Name = "EditMenu"
        '
        'ViewMenu
        '
        Me.ViewMenu.Name = "ViewMenu"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "FirstSeparator"
        '
        'ExportMenu
        '
        Me.ExportMenu.Name = "ExportMenu"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "SecondSeparator"
        '
        'HelpMenu
        '
        Me.HelpMenu.Name = "HelpMenu"
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        '
        'ExitMenu
        '
        Me.ExitMenu.Name = "ExitMenu"
        '
        'ToolbarPanel
        '
        Me.ToolbarPanel.Controls.Add(Me.RunButton)
        Me.ToolbarPanel.Controls.Add(Me.CurrentButton)
        Me.ToolbarPanel.Controls.Add(Me.FavoritesButton)
        Me.ToolbarPanel.Controls.Add(Me.RecentButton)
        Me.ToolbarPanel.Controls.Add(Me.RedoButton)
        Me.ToolbarPanel.Controls.Add(Me.UndoButton)
        Me.ToolbarPanel.Controls.Add(Me.CopyButton)
        Me.ToolbarPanel.Controls.Add(Me.PrintButton)
        Me.ToolbarPanel.Controls.Add(Me.SaveButton)
        Me.ToolbarPanel.Controls.Add(Me.OpenButton)
        Me.ToolbarPanel.Controls.Add(Me.NewButton)
        Me.ToolbarPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolbarPanel.Name = "ToolbarPanel"
        Me.ToolbarPanel.Padding = New System.Windows.Forms.Padding(3)
        Me.ToolbarPanel.Size = New System.Drawing.Size(1100, 44)
        Me.ToolbarPanel.TabIndex = 1
        '
        'NewButton
        '
        Me.NewButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(70, 38)
        Me.NewButton.TabIndex = 0
        Me.NewButton.UseVisualStyleBackColor = False
        '
        'ToolbarSeparator1
        '
        Me.ToolbarSeparator1.Name = "ToolbarSeparator1"
        '
        'ToolbarSeparator2
        '
        Me.ToolbarSeparator2.Name = "ToolbarSeparator2"
        '
        'OpenButton
        '
        Me.OpenButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.Size = New System.Drawing.Size(70, 38)
        Me.OpenButton.TabIndex = 1
        Me.OpenButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(70, 38)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(70, 38)
        Me.PrintButton.TabIndex = 3
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'CopyButton
        '
        Me.CopyButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(70, 38)
        Me.CopyButton.TabIndex = 4
        Me.CopyButton.UseVisualStyleBackColor = False
        '
        'UndoButton
        '
        Me.UndoButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.UndoButton.Name = "UndoButton"
        Me.UndoButton.Size = New System.Drawing.Size(70, 38)
        Me.UndoButton.TabIndex = 5
        Me.UndoButton.UseVisualStyleBackColor = False
        '
        'RedoButton
        '
        Me.RedoButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.RedoButton.Name = "RedoButton"
        Me.RedoButton.Size = New System.Drawing.Size(70, 38)
        Me.RedoButton.TabIndex = 6
        Me.RedoButton.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewToolStripMenuItem, Me.Menu_Procedures, Me.Menu_Tools, Me.WindowMenuItem, Me.Menu_Help, Me.Menu_Alpha})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1100, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'RecentMenuItem
        '
        Me.RecentMenuItem.Name = "RecentMenuItem"
        '
        'RecentButton
        '
        Me.RecentButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.RecentButton.Name = "RecentButton"
        Me.RecentButton.Size = New System.Drawing.Size(70, 38)
        Me.RecentButton.TabIndex = 7
        Me.RecentButton.UseVisualStyleBackColor = False
        '
        'FavoritesButton
        '
        Me.FavoritesButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.FavoritesButton.Name = "FavoritesButton"
        Me.FavoritesButton.Size = New System.Drawing.Size(70, 38)
        Me.FavoritesButton.TabIndex = 8
        Me.FavoritesButton.UseVisualStyleBackColor = False
        '
        'Menu_Tools_Simulator
        '
        Me.Menu_Tools_Simulator.Name = "Menu_Tools_Simulator"
        '
        'Menu_Tools_Spreadsheet
        '
        Me.Menu_Tools_Spreadsheet.Name = "Menu_Tools_Spreadsheet"
        '
        'ToolsSeparator1
        '
        Me.ToolsSeparator1.Name = "ToolsSeparator1"
        '
        'Menu_Tools_ChiSquare
        '
        Me.Menu_Tools_ChiSquare.Name = "Menu_Tools_ChiSquare"
        '
        'Menu_Tools_ORProp
        '
        Me.Menu_Tools_ORProp.Name = "Menu_Tools_ORProp"
        '
        'Menu_Tools_SDEstimator
        '
        Me.Menu_Tools_SDEstimator.Name = "Menu_Tools_SDEstimator"
        '
        'Menu_Tools_SurvivalConversion
        '
        Me.Menu_Tools_SurvivalConversion.Name = "Menu_Tools_SurvivalConversion"
        '
        'ToolsSeparator2
        '
        Me.ToolsSeparator2.Name = "ToolsSeparator2"
        '
        'Menu_Tools_ProbCalculator
        '
        Me.Menu_Tools_ProbCalculator.Name = "Menu_Tools_ProbCalculator"
        '
        'RunButton
        '
        Me.RunButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.RunButton.Name = "RunButton"
        Me.RunButton.Size = New System.Drawing.Size(100, 38)
        Me.RunButton.TabIndex = 10
        Me.RunButton.UseVisualStyleBackColor = False
        '
        'InputPanel
        '
        Me.InputPanel.AutoScroll = True
        Me.InputPanel.Controls.Add(Me.MainPanel)
        Me.InputPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputPanel.Name = "InputPanel"
        Me.InputPanel.TabIndex = 1
        '
        'OutputPanel
        '
        Me.OutputPanel.Name = "OutputPanel"
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Name = "OptionsPanel"
        '
        'BrowseButton
        '
        Me.BrowseButton.Name = "BrowseButton"
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LeftPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ContentSplitter)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.Size = New System.Drawing.Size(1100, 668)
        Me.MainSplitContainer.SplitterDistance = 240
        Me.MainSplitContainer.TabIndex = 2
        '
        'TitleLabel
        '
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InputTextBox
        '
        Me.InputTextBox.Name = "InputTextBox"
        '
        'UnitComboBox
        '
        Me.UnitComboBox.Name = "UnitComboBox"
        '
        'CancelButton
        '
        Me.CancelButton.Name = "CancelButton"
        '
        'ResultListBox
        '
        Me.ResultListBox.Name = "ResultListBox"
        '
        'ShowGraphCheckBox
        '
        Me.ShowGraphCheckBox.Name = "ShowGraphCheckBox"
        '
        'CurvedPanel
        '
        Me.CurvedPanel.Name = "CurvedPanel"
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.TabIndex = 0
        '
        'LeftPanel
        '
        Me.LeftPanel.AutoScroll = True
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.TabIndex = 0
        '
        'RightCurvedPanel
        '
        Me.RightCurvedPanel.Name = "RightCurvedPanel"
        '
        'ApplyButton
        '
        Me.ApplyButton.Name = "ApplyButton"
        '
        'DetailsPanel
        '
        Me.DetailsPanel.Name = "DetailsPanel"
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Name = "SummaryPanel"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(850, 36)
        Me.HeaderPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.StatusLabel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(1100, 24)
        Me.FooterPanel.TabIndex = 3
        '
        'ContentPanel
        '
        Me.ContentPanel.Name = "ContentPanel"
        '
        'SidebarPanel
        '
        Me.SidebarPanel.Name = "SidebarPanel"
        '
        'ChartPanel
        '
        Me.ChartPanel.Name = "ChartPanel"
        '
        'GridPanel
        '
        Me.GridPanel.Name = "GridPanel"
        '
        'LegendPanel
        '
        Me.LegendPanel.Name = "LegendPanel"
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Name = "ButtonsPanel"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Name = "LogoPictureBox"
        '
        'LayoutTable
        '
        Me.LayoutTable.Name = "LayoutTable"
        '
        'MenuItemNew
        '
        Me.MenuItemNew.Name = "MenuItemNew"
        '
        'MenuItemSaveAs
        '
        Me.MenuItemSaveAs.Name = "MenuItemSaveAs"
        '
        'MenuItemFileOther
        '
        Me.MenuItemFileOther.Name = "MenuItemFileOther"
        '
        'PanelToolbar
        '
        Me.PanelToolbar.Name = "PanelToolbar"
        '
        'ButtonToolbarOne
        '
        Me.ButtonToolbarOne.Name = "ButtonToolbarOne"
        '
        'SeparatorEdit1
        '
        Me.SeparatorEdit1.Name = "SeparatorEdit1"
        '
        'SeparatorEdit2
        '
        Me.SeparatorEdit2.Name = "SeparatorEdit2"
        '
        'ButtonToolbarTwo
        '
        Me.ButtonToolbarTwo.Name = "ButtonToolbarTwo"
        '
        'ButtonToolbarThree
        '
        Me.ButtonToolbarThree.Name = "ButtonToolbarThree"
        '
        'ButtonToolbarFour
        '
        Me.ButtonToolbarFour.Name = "ButtonToolbarFour"
        '
        'ButtonToolbarFive
        '
        Me.ButtonToolbarFive.Name = "ButtonToolbarFive"
        '
        'ButtonToolbarSix
        '
        Me.ButtonToolbarSix.Name = "ButtonToolbarSix"
        '
        'ButtonToolbarSeven
        '
        Me.ButtonToolbarSeven.Name = "ButtonToolbarSeven"
        '
        'MenuItemView
        '
        Me.MenuItemView.Name = "MenuItemView"
        '
        'MenuItemToolsSimulator
        '
        Me.MenuItemToolsSimulator.Name = "MenuItemToolsSimulator"
        '
        'MenuItemToolsSpreadsheet
        '
        Me.MenuItemToolsSpreadsheet.Name = "MenuItemToolsSpreadsheet"
        '
        'SeparatorTools1
        '
        Me.SeparatorTools1.Name = "SeparatorTools1"
        '
        'MenuItemToolsChiSquare
        '
        Me.MenuItemToolsChiSquare.Name = "MenuItemToolsChiSquare"
        '
        'MenuItemToolsOrProp
        '
        Me.MenuItemToolsOrProp.Name = "MenuItemToolsOrProp"
        '
        'MenuItemToolsSdEstimator
        '
        Me.MenuItemToolsSdEstimator.Name = "MenuItemToolsSdEstimator"
        '
        'MenuItemToolsSurvivalConversion
        '
        Me.MenuItemToolsSurvivalConversion.Name = "MenuItemToolsSurvivalConversion"
        '
        'SeparatorTools2
        '
        Me.SeparatorTools2.Name = "SeparatorTools2"
        '
        'MenuItemToolsProbCalculator
        '
        Me.MenuItemToolsProbCalculator.Name = "MenuItemToolsProbCalculator"
        '
        'ButtonToolsOne
        '
        Me.ButtonToolsOne.Name = "ButtonToolsOne"
        '
        'LabelStatus1
        '
        Me.LabelStatus1.Name = "LabelStatus1"
        '
        'ComboBoxInput
        '
        Me.ComboBoxInput.Name = "ComboBoxInput"
        '
        'ButtonInput1
        '
        Me.ButtonInput1.Name = "ButtonInput1"
        '
        'ListBoxInput
        '
        Me.ListBoxInput.Name = "ListBoxInput"
        '
        'CheckBoxInput
        '
        Me.CheckBoxInput.Name = "CheckBoxInput"
        '
        'PanelCurvedInput
        '
        Me.PanelCurvedInput.Name = "PanelCurvedInput"
        '
        'LabelInput2
        '
        Me.LabelInput2.Name = "LabelInput2"
        '
        'RichTextBoxNotes
        '
        Me.RichTextBoxNotes.Name = "RichTextBoxNotes"
        '
        'PanelCurvedNotes
        '
        Me.PanelCurvedNotes.Name = "PanelCurvedNotes"
        '
        'PanelNotesHost
        '
        Me.PanelNotesHost.Name = "PanelNotesHost"
        '
        'PanelHeader2
        '
        Me.PanelHeader2.Name = "PanelHeader2"
        '
        'PanelHeader3
        '
        Me.PanelHeader3.Name = "PanelHeader3"
        '
        'PanelCurved1
        '
        Me.PanelCurved1.Name = "PanelCurved1"
        '
        'PanelCurved2
        '
        Me.PanelCurved2.Name = "PanelCurved2"
        '
        'PanelRun
        '
        Me.PanelRun.Name = "PanelRun"
        '
        'ButtonGreen1
        '
        Me.ButtonGreen1.Name = "ButtonGreen1"
        '
        'ButtonRed1
        '
        Me.ButtonRed1.Name = "ButtonRed1"
        '
        'MenuItemOther1
        '
        Me.MenuItemOther1.Name = "MenuItemOther1"
        '
        'MenuItemOther2
        '
        Me.MenuItemOther2.Name = "MenuItemOther2"
        '
        'PanelCurrent1
        '
        Me.PanelCurrent1.Name = "PanelCurrent1"
        '
        'PanelCurvedCurrent
        '
        Me.PanelCurvedCurrent.Name = "PanelCurvedCurrent"
        '
        'LabelCurrent1
        '
        Me.LabelCurrent1.Name = "LabelCurrent1"
        '
        'LabelCurrent2
        '
        Me.LabelCurrent2.Name = "LabelCurrent2"
        '
        'StatusStripMain
        '
        Me.StatusStripMain.Name = "StatusStripMain"
        '
        'MenuItemWindow1
        '
        Me.MenuItemWindow1.Name = "MenuItemWindow1"
        '
        'MenuItemMacrosHome
        '
        Me.MenuItemMacrosHome.Name = "MenuItemMacrosHome"
        '
        'LabelStatus2
        '
        Me.LabelStatus2.Name = "LabelStatus2"
        '
        'MenuItemHelp1
        '
        Me.MenuItemHelp1.Name = "MenuItemHelp1"
        '
        'MenuItemHelp2
        '
        Me.MenuItemHelp2.Name = "MenuItemHelp2"
        '
        'MenuItemTools
        '
        Me.MenuItemTools.Name = "MenuItemTools"
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.Name = "MenuItemHelp"
        '
        'MenuItemHelpAbout
        '
        Me.MenuItemHelpAbout.Name = "MenuItemHelpAbout"
        '
        'MenuItemHelpSupport
        '
        Me.MenuItemHelpSupport.Name = "MenuItemHelpSupport"
        '
        'MenuItemHelpLicenseKey
        '
        Me.MenuItemHelpLicenseKey.Name = "MenuItemHelpLicenseKey"
        '
        'MenuItemGuideStart
        '
        Me.MenuItemGuideStart.Name = "MenuItemGuideStart"
        '
        'MenuItemGuideForward
        '
        Me.MenuItemGuideForward.Name = "MenuItemGuideForward"
        '
        'MenuItemGuideBackward
        '
        Me.MenuItemGuideBackward.Name = "MenuItemGuideBackward"
        '
        'MenuItemHelpLoadExample
        '
        Me.MenuItemHelpLoadExample.Name = "MenuItemHelpLoadExample"
        '
        'SeparatorHelp1
        '
        Me.SeparatorHelp1.Name = "SeparatorHelp1"
        '
        'MenuItemHelpMore
        '
        Me.MenuItemHelpMore.Name = "MenuItemHelpMore"
        '
        'MenuItemHelpProcWindow
        '
        Me.MenuItemHelpProcWindow.Name = "MenuItemHelpProcWindow"
        '
        'MenuItemQuickStart
        '
        Me.MenuItemQuickStart.Name = "MenuItemQuickStart"
        '
        'MenuItemReferences
        '
        Me.MenuItemReferences.Name = "MenuItemReferences"
        '
        'SeparatorHelp2
        '
        Me.SeparatorHelp2.Name = "SeparatorHelp2"
        '
        'MenuItemCitation
        '
        Me.MenuItemCitation.Name = "MenuItemCitation"
        '
        'SeparatorHelp3
        '
        Me.SeparatorHelp3.Name = "SeparatorHelp3"
        '
        'MenuItemUpdates
        '
        Me.MenuItemUpdates.Name = "MenuItemUpdates"
        '
        'MenuItemPurchaseInfo
        '
        Me.MenuItemPurchaseInfo.Name = "MenuItemPurchaseInfo"
        '
        'MenuItemWindow2
        '
        Me.MenuItemWindow2.Name = "MenuItemWindow2"
        '
        'MenuItemPassHome
        '
        Me.MenuItemPassHome.Name = "MenuItemPassHome"
        '
        'SeparatorWindow1
        '
        Me.SeparatorWindow1.Name = "SeparatorWindow1"
        '
        'MenuItemWindowOutput
        '
        Me.MenuItemWindowOutput.Name = "MenuItemWindowOutput"
        '
        'SeparatorWindow3
        '
        Me.SeparatorWindow3.Name = "SeparatorWindow3"
        '
        'MenuItemExtra1
        '
        Me.MenuItemExtra1.Name = "MenuItemExtra1"
        '
        'SeparatorExtra1
        '
        Me.SeparatorExtra1.Name = "SeparatorExtra1"
        '
        'MenuItemExtra
        '
        Me.MenuItemExtra.Name = "MenuItemExtra"
        '
        'SeparatorExtra
        '
        Me.SeparatorExtra.Name = "SeparatorExtra"
        '
        'RadioButtonExtra1
        '
        Me.RadioButtonExtra1.Name = "RadioButtonExtra1"
        '
        'PanelExtra1
        '
        Me.PanelExtra1.Name = "PanelExtra1"
        '
        'LabelExtra1
        '
        Me.LabelExtra1.Name = "LabelExtra1"
        '
        'PanelExtra2
        '
        Me.PanelExtra2.Name = "PanelExtra2"
        '
        'ButtonExtra1
        '
        Me.ButtonExtra1.Name = "ButtonExtra1"
        '
        'ButtonExtra2
        '
        Me.ButtonExtra2.Name = "ButtonExtra2"
        '
        'ButtonExtra3
        '
        Me.ButtonExtra3.Name = "ButtonExtra3"
        '
        'PanelCurvedExtra1
        '
        Me.PanelCurvedExtra1.Name = "PanelCurvedExtra1"
        '
        'ButtonExtra4
        '
        Me.ButtonExtra4.Name = "ButtonExtra4"
        '
        'ButtonExtra5
        '
        Me.ButtonExtra5.Name = "ButtonExtra5"
        '
        'ButtonExtra6
        '
        Me.ButtonExtra6.Name = "ButtonExtra6"
        '
        'SeparatorExtra2
        '
        Me.SeparatorExtra2.Name = "SeparatorExtra2"
        '
        'MenuItemExtra2
        '
        Me.MenuItemExtra2.Name = "MenuItemExtra2"
        '
        'ButtonExtra7
        '
        Me.ButtonExtra7.Name = "ButtonExtra7"
        '
        'SplitContainerExtra
        '
        Me.SplitContainerExtra.Name = "SplitContainerExtra"
        '
        'PanelExtra3
        '
        Me.PanelExtra3.Name = "PanelExtra3"
        '
        'PanelCurvedExtra2
        '
        Me.PanelCurvedExtra2.Name = "PanelCurvedExtra2"
        '
        'ButtonNCExtra
        '
        Me.ButtonNCExtra.Name = "ButtonNCExtra"
        '
        'ButtonExtra8
        '
        Me.ButtonExtra8.Name = "ButtonExtra8"
        '
        'ButtonOrangeI
        '
        Me.ButtonOrangeI.Name = "ButtonOrangeI"
        '
        'PanelExtra4
        '
        Me.PanelExtra4.Name = "PanelExtra4"
        '
        'ButtonExtra9
        '
        Me.ButtonExtra9.Name = "ButtonExtra9"
        '
        'PanelSecondary3
        '
        Me.PanelSecondary3.Name = "PanelSecondary3"
        '
        'PanelSecondary4
        '
        Me.PanelSecondary4.Name = "PanelSecondary4"
        '
        'LabelSecondary1
        '
        Me.LabelSecondary1.Name = "LabelSecondary1"
        '
        'PanelSecondary5
        '
        Me.PanelSecondary5.Name = "PanelSecondary5"
        '
        'LabelSecondary2
        '
        Me.LabelSecondary2.Name = "LabelSecondary2"
        '
        'PanelSecondary6
        '
        Me.PanelSecondary6.Name = "PanelSecondary6"
        '
        'PanelSecondary7
        '
        Me.PanelSecondary7.Name = "PanelSecondary7"
        '
        'PanelCurvedSecondary
        '
        Me.PanelCurvedSecondary.Name = "PanelCurvedSecondary"
        '
        'LabelSecondary3
        '
        Me.LabelSecondary3.Name = "LabelSecondary3"
        '
        'ButtonSecondary1
        '
        Me.ButtonSecondary1.Name = "ButtonSecondary1"
        '
        'PanelSecondary8
        '
        Me.PanelSecondary8.Name = "PanelSecondary8"
        '
        'LabelSecondary4
        '
        Me.LabelSecondary4.Name = "LabelSecondary4"
        '
        'ButtonSecondary2
        '
        Me.ButtonSecondary2.Name = "ButtonSecondary2"
        '
        'ButtonSecondary3
        '
        Me.ButtonSecondary3.Name = "ButtonSecondary3"
        '
        'SeparatorMisc1
        '
        Me.SeparatorMisc1.Name = "SeparatorMisc1"
        '
        'MenuItemMisc2
        '
        Me.MenuItemMisc2.Name = "MenuItemMisc2"
        '
        'MenuItemMisc3
        '
        Me.MenuItemMisc3.Name = "MenuItemMisc3"
        '
        'SeparatorMisc2
        '
        Me.SeparatorMisc2.Name = "SeparatorMisc2"
        '
        'MenuItemMisc4
        '
        Me.MenuItemMisc4.Name = "MenuItemMisc4"
        '
        'MenuItemMisc5
        '
        Me.MenuItemMisc5.Name = "MenuItemMisc5"
        '
        'MenuItemMisc6
        '
        Me.MenuItemMisc6.Name = "MenuItemMisc6"
        '
        'SeparatorMisc3
        '
        Me.SeparatorMisc3.Name = "SeparatorMisc3"
        '
        'MenuItemMisc7
        '
        Me.MenuItemMisc7.Name = "MenuItemMisc7"
        '
        'MenuItemMisc8
        '
        Me.MenuItemMisc8.Name = "MenuItemMisc8"
        '
        'MenuItemMisc9
        '
        Me.MenuItemMisc9.Name = "MenuItemMisc9"
        '
        'SeparatorMisc4
        '
        Me.SeparatorMisc4.Name = "SeparatorMisc4"
        '
        'MenuItemMisc10
        '
        Me.MenuItemMisc10.Name = "MenuItemMisc10"
        '
        'MenuItemMisc11
        '
        Me.MenuItemMisc11.Name = "MenuItemMisc11"
        '
        'MenuItemMisc12
        '
        Me.MenuItemMisc12.Name = "MenuItemMisc12"
        '
        'MenuItemMisc13
        '
        Me.MenuItemMisc13.Name = "MenuItemMisc13"
        '
        'ButtonMisc1
        '
        Me.ButtonMisc1.Name = "ButtonMisc1"
        '
        'MenuItemMisc14
        '
        Me.MenuItemMisc14.Name = "MenuItemMisc14"
        '
        'ButtonMisc2
        '
        Me.ButtonMisc2.Name = "ButtonMisc2"
        '
        'SeparatorMisc5
        '
        Me.SeparatorMisc5.Name = "SeparatorMisc5"
        '
        'MenuItemMisc15
        '
        Me.MenuItemMisc15.Name = "MenuItemMisc15"
        '
        'MenuItemMisc16
        '
        Me.MenuItemMisc16.Name = "MenuItemMisc16"
        '
        'SeparatorMisc6
        '
        Me.SeparatorMisc6.Name = "SeparatorMisc6"
        '
        'SeparatorMisc7
        '
        Me.SeparatorMisc7.Name = "SeparatorMisc7"
        '
        'SeparatorMisc8
        '
        Me.SeparatorMisc8.Name = "SeparatorMisc8"
        '
        'SeparatorMisc9
        '
        Me.SeparatorMisc9.Name = "SeparatorMisc9"
        '
        'SeparatorMisc10
        '
        Me.SeparatorMisc10.Name = "SeparatorMisc10"
        '
        'SeparatorMisc11
        '
        Me.SeparatorMisc11.Name = "SeparatorMisc11"
        '
        'SeparatorMisc12
        '
        Me.SeparatorMisc12.Name = "SeparatorMisc12"
        '
        'PanelMisc1
        '
        Me.PanelMisc1.Name = "PanelMisc1"
        '
        'PanelMisc2
        '
        Me.PanelMisc2.Name = "PanelMisc2"
        '
        'DropDownButtonMisc
        '
        Me.DropDownButtonMisc.Name = "DropDownButtonMisc"
        '
        'PanelMisc3
        '
        Me.PanelMisc3.Name = "PanelMisc3"
        '
        'CheckBoxMisc
        '
        Me.CheckBoxMisc.Name = "CheckBoxMisc"
        '
        'SeparatorMisc13
        '
        Me.SeparatorMisc13.Name = "SeparatorMisc13"
        '
        'MenuItemMisc17
        '
        Me.MenuItemMisc17.Name = "MenuItemMisc17"
        '
        'MenuItemMisc18
        '
        Me.MenuItemMisc18.Name = "MenuItemMisc18"
        '
        'MenuItemMisc19
        '
        Me.MenuItemMisc19.Name = "MenuItemMisc19"
        '
        'MenuItemMisc20
        '
        Me.MenuItemMisc20.Name = "MenuItemMisc20"
        '
        'MenuItemMisc21
        '
        Me.MenuItemMisc21.Name = "MenuItemMisc21"
        '
        'Menu_Window_Assurance_Proc
        '
        Me.Menu_Window_Assurance_Proc.Name = "Menu_Window_Assurance_Proc"
        '
        'Menu_Window_MultiArm_Proc
        '
        Me.Menu_Window_MultiArm_Proc.Name = "Menu_Window_MultiArm_Proc"
        '
        'PanelFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 760)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.FooterPanel)
        Me.Controls.Add(Me.ToolbarPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "PanelFrm"
        Me.ContentSplitter.Panel1.ResumeLayout(False)
        Me.ContentSplitter.Panel2.ResumeLayout(False)
        CType(Me.ContentSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentSplitter.ResumeLayout(False)
        Me.ToolbarPanel.ResumeLayout(False)
        Me.ToolbarPanel.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerExtra.Panel1.ResumeLayout(False)
        Me.SplitContainerExtra.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerExtra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerExtra.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
