Partial Class PASSFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PASSFrm))
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Separator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemTwo = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelThree = New GALVITRO2.PanelNC
        Me.PanelFour = New GALVITRO2.PanelNC
        Me.SidebarPanel = New GALVITRO2.PanelNC
        Me.FooterPanel = New GALVITRO2.PanelNC
        Me.StatusPanel = New GALVITRO2.PanelNC
        Me.MainSplitter = New System.Windows.Forms.SplitContainer
        Me.ContentCurvedPanel = New GALVITRO2.PanelCurvedNC
        Me.ProcedureTree = New System.Windows.Forms.TreeView
        Me.NavigationPanel = New GALVITRO2.PanelNC
        Me.MessagePanel = New GALVITRO2.PanelNC
        Me.NextButton = New GALVITRO2.ButtonOrange
        Me.MessageLabel = New GALVITRO2.LabelNC
        Me.PreviousButton = New GALVITRO2.ButtonOrange
        Me.HelpButton = New GALVITRO2.ButtonOrange
        Me.ToolPanel = New GALVITRO2.PanelNC
        Me.TitleLabel = New GALVITRO2.LabelNC
        Me.TitlePanel = New GALVITRO2.PanelNC
        Me.RunButton = New GALVITRO2.ButtonOrange
        Me.StopButton = New GALVITRO2.ButtonOrange
        Me.InfoPanel = New GALVITRO2.PanelNC
        Me.ActionPanel = New GALVITRO2.PanelNC
        Me.FilterPanel = New GALVITRO2.PanelNC
        Me.SummaryPanel = New GALVITRO2.PanelCurvedNC
        Me.PreviewPanel = New GALVITRO2.PanelNC
        Me.ButtonPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.OpenButton = New GALVITRO2.ButtonOrange
        Me.SaveButton = New GALVITRO2.ButtonOrange
        Me.ApplyButton = New GALVITRO2.ButtonOrange
        Me.DetailPanel = New GALVITRO2.PanelNC
        Me.ToolPanel2 = New GALVITRO2.PanelNC
        Me.LabelTwentySeven = New GALVITRO2.LabelNC
        Me.ExportButton = New GALVITRO2.ButtonOrange
        Me.SettingsButton = New GALVITRO2.ButtonOrange
        Me.PrintButton = New GALVITRO2.ButtonOrange
        Me.CloseButton = New GALVITRO2.ButtonOrange
        Me.GridPanel = New GALVITRO2.PanelNC
        Me.LegendPanel = New GALVITRO2.PanelNC
        Me.HeaderPanel = New GALVITRO2.PanelCurvedNC
        Me.FooterPanel2 = New GALVITRO2.PanelNC
        Me.StatusLabel = New GALVITRO2.LabelNC
        Me.StatusPanel2 = New GALVITRO2.PanelNC
        Me.HelpButton2 = New GALVITRO2.ButtonOrange
        Me.ModeComboBox = New GALVITRO2.ComboBoxNC
        Me.SearchPanel = New GALVITRO2.PanelNC
        Me.ListPanel = New GALVITRO2.PanelNC
        Me.LabelTwentyEight = New GALVITRO2.LabelNC
        Me.BottomStatusStrip = New System.Windows.Forms.StatusStrip
        Me.MainPanel = New GALVITRO2.PanelNC
        Me.OrangeActionButton = New GALVITRO2.ButtonOrange
        Me.SecondaryButton = New GALVITRO2.ButtonNC
        Me.StatusLabel2 = New GALVITRO2.LabelNC
        Me.SidePanel = New GALVITRO2.PanelNC
        Me.SplitterPanel = New GALVITRO2.PanelNC
        Me.PanelOne = New GALVITRO2.PanelNC
        Me.ContentPanel = New GALVITRO2.PanelNC
        Me.InputTextBox = New GALVITRO2.TextBoxNC
        Me.ResetButton = New GALVITRO2.ButtonOrange
        Me.RefreshButton = New GALVITRO2.ButtonOrange
        Me.TreePanel = New GALVITRO2.PanelNC
        Me.FavoritesButton = New GALVITRO2.DropDownButtonOrange
        Me.RecentButton = New GALVITRO2.DropDownButtonOrange
        Me.ButtonOne = New GALVITRO2.ButtonOrange
        Me.ButtonTwo = New GALVITRO2.ButtonOrange
        Me.CurrentButton = New GALVITRO2.DropDownButtonOrange
        Me.PanelFive = New GALVITRO2.PanelNC
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.TileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_View = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemOne = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.NewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_View_AppZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemOne2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemTwo2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemThree = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemFour = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraMenuItemFive = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Procedures = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Separator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_ProbCalculator = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuSeparatorFirst = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_SDEstimator = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Means2Sm = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsSeparatorTwo = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_ORProp = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_ChiSquare = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_KappaEst = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_SurvivalConversion = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_RandomizationLists = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Simulator = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsSeparatorOne = New System.Windows.Forms.ToolStripSeparator
        Me.TopMenuItemFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Macros_Home = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Macros_Play = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Alpha_Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_Validation = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_InstallValidationTool = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_ProcValidationTool = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuItemSecond = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_PASSHome = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Window_Output = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_OutputGallery = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_OutputSpreadsheet = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Window_OutputSaved1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_OutputSaved2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_OutputSaved3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_OutputSaved4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_OutputSaved5 = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowMenuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Window_Favorites = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Recent = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Separator = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Window_Last1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Last2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Last3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Last4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Last5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Last6 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_PASSHomeHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_MoreHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_MoreHelp_QuickStart = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_MoreHelp_References = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Arrange = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Run = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Separator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_Reset = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Import = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Separator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Tools_Preferences = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Tools_Update = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Alpha_Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Help_PurchaseInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_DemoVideo = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_FeaturesVideo = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_LicenseKey = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_Citation = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_Separator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Help_Support = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_Updates = New System.Windows.Forms.ToolStripMenuItem
        Me.TopMenuSeparatorSecond = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Alpha_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_InstallValidationTool = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Help_ProcValidationTool = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Window_Separator22 = New System.Windows.Forms.ToolStripSeparator
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem
        Me.CascadeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Alpha = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Alpha_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Alpha_PurchaseInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.BackPanel = New GALVITRO2.PanelNC
        Me.ActionButton = New GALVITRO2.ButtonOrange
        Me.OkButton = New GALVITRO2.ButtonOrange
        Me.BackButton = New GALVITRO2.ButtonOrange
        Me.CancelButton = New GALVITRO2.ButtonOrange
        Me.PanelTwo = New GALVITRO2.PanelNC
        Me.LabelOne = New GALVITRO2.LabelNC
        Me.LabelTwo = New GALVITRO2.LabelNC
        Me.LabelThree = New GALVITRO2.LabelNC
        Me.LabelFour = New GALVITRO2.LabelNC
        Me.LabelFive = New GALVITRO2.LabelNC
        Me.LabelSix = New GALVITRO2.LabelNC
        Me.LabelSeven = New GALVITRO2.LabelNC
        Me.LabelEight = New GALVITRO2.LabelNC
        Me.LabelNine = New GALVITRO2.LabelNC
        Me.LabelTen = New GALVITRO2.LabelNC
        Me.LabelEleven = New GALVITRO2.LabelNC
        Me.LabelTwelve = New GALVITRO2.LabelNC
        Me.LabelThirteen = New GALVITRO2.LabelNC
        Me.LabelFourteen = New GALVITRO2.LabelNC
        Me.LabelFifteen = New GALVITRO2.LabelNC
        Me.LabelSixteen = New GALVITRO2.LabelNC
        Me.LabelSeventeen = New GALVITRO2.LabelNC
        Me.LabelEighteen = New GALVITRO2.LabelNC
        Me.LabelNineteen = New GALVITRO2.LabelNC
        Me.LabelTwenty = New GALVITRO2.LabelNC
        Me.LabelTwentyOne = New GALVITRO2.LabelNC
        Me.LabelTwentyTwo = New GALVITRO2.LabelNC
        Me.LabelTwentyThree = New GALVITRO2.LabelNC
        Me.LabelTwentyFour = New GALVITRO2.LabelNC
        Me.LabelTwentyFive = New GALVITRO2.LabelNC
        Me.Label2 = New GALVITRO2.LabelNC
        Me.LabelTwentySix = New GALVITRO2.LabelNC
        Me.HintToolTip = New GALVITRO2.ToolTipNC
        Me.Menu_Window_CloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ContextMenu.SuspendLayout()
        Me.PanelThree.SuspendLayout()
        Me.PanelFour.SuspendLayout()
        Me.SidebarPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.ContentCurvedPanel.SuspendLayout()
        Me.NavigationPanel.SuspendLayout()
        Me.MessagePanel.SuspendLayout()
        Me.ToolPanel.SuspendLayout()
        Me.TitlePanel.SuspendLayout()
        Me.SummaryPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.DetailPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel2.SuspendLayout()
        Me.StatusPanel2.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.PanelOne.SuspendLayout()
        Me.PanelFive.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.BackPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenu
        '
        Me.ContextMenu.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(6), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenu.ImageScalingSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20))
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemOne, Me.Menu_Window_Separator3, Me.MenuItemTwo, Me.ExtraMenuItemTwo})
        Me.ContextMenu.Name = "ContextMenuStrip_Commands"
        Me.ContextMenu.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(164))
        '
        'MenuItemOne
        '
        Me.MenuItemOne.Name = "ContextMenu_ClearList"
        Me.MenuItemOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(293), ConstantTable2.ConstantHashValue(66))
        Me.MenuItemOne.Text = "Clear List"
        '
        'Menu_Window_Separator3
        '
        Me.Menu_Window_Separator3.Name = "ToolStripSeparator12"
        Me.Menu_Window_Separator3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(290), ConstantTable2.ConstantHashValue(6))
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Image = Global.PASS_2025.My.Resources.Resources.Picture078
        Me.MenuItemTwo.Name = "ContextMenu_Help"
        Me.MenuItemTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(293), ConstantTable2.ConstantHashValue(66))
        Me.MenuItemTwo.Text = "Help"
        '
        'ExtraMenuItemTwo
        '
        Me.ExtraMenuItemTwo.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage054
        Me.ExtraMenuItemTwo.Name = "ContextMenu_Home"
        Me.ExtraMenuItemTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(293), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemTwo.Text = "Return to PASS Home"
        '
        'PanelThree
        '
        Me.PanelThree.AutoScroll = True
        Me.PanelThree.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(956), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(2422))
        Me.PanelThree.Controls.Add(Me.PanelFour)
        Me.PanelThree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelThree.Location = New System.Drawing.Point(0, 0)
        Me.PanelThree.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelThree.Name = "Panel_Home"
        Me.PanelThree.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(3316))
        Me.PanelThree.TabIndex = 104
        '
        'PanelFour
        '
        Me.PanelFour.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189))
        Me.PanelFour.Controls.Add(Me.SidebarPanel)
        Me.PanelFour.Controls.Add(Me.MainPanel)
        Me.PanelFour.Controls.Add(Me.SplitterPanel)
        Me.PanelFour.Controls.Add(Me.PanelOne)
        Me.PanelFour.Controls.Add(Me.PanelFive)
        Me.PanelFour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFour.Location = New System.Drawing.Point(0, 0)
        Me.PanelFour.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelFour.Name = "Panel_Home1A"
        Me.PanelFour.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(3316))
        Me.PanelFour.TabIndex = 0
        '
        'SidebarPanel
        '
        Me.SidebarPanel.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584))
        Me.SidebarPanel.Controls.Add(Me.FooterPanel)
        Me.SidebarPanel.Controls.Add(Me.HeaderPanel)
        Me.SidebarPanel.Controls.Add(Me.BottomStatusStrip)
        Me.SidebarPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SidebarPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(335))
        Me.SidebarPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.SidebarPanel.Name = "Panel_Home5"
        Me.SidebarPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.SidebarPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), 165)
        Me.SidebarPanel.TabIndex = 39
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.StatusPanel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(356))
        Me.FooterPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.FooterPanel.Name = "Panel_Loading1"
        Me.FooterPanel.Size = New System.Drawing.Size(3400, 1546)
        Me.FooterPanel.TabIndex = 38
        '
        'StatusPanel
        '
        Me.StatusPanel.BackColor = System.Drawing.Color.White
        Me.StatusPanel.Controls.Add(Me.MainSplitter)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatusPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.StatusPanel.Name = "Panel_Loading2"
        Me.StatusPanel.Size = New System.Drawing.Size(3400, 1546)
        Me.StatusPanel.TabIndex = 309
        '
        'MainSplitter
        '
        Me.MainSplitter.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584))
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitter.Name = "SplitContainer_Commands"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.ContentCurvedPanel)
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584))
        Me.MainSplitter.Panel2.Controls.Add(Me.SummaryPanel)
        Me.MainSplitter.Size = New System.Drawing.Size(3400, 1546)
        Me.MainSplitter.SplitterDistance = ConstantTable2.ConstantHashValue(299)
        Me.MainSplitter.SplitterWidth = 5
        Me.MainSplitter.TabIndex = 1146
        '
        'ContentCurvedPanel
        '
        Me.ContentCurvedPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ContentCurvedPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ContentCurvedPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ContentCurvedPanel.Controls.Add(Me.ProcedureTree)
        Me.ContentCurvedPanel.Controls.Add(Me.NavigationPanel)
        Me.ContentCurvedPanel.Controls.Add(Me.ActionPanel)
        Me.ContentCurvedPanel.Controls.Add(Me.FilterPanel)
        Me.ContentCurvedPanel.Curvature = 5
        Me.ContentCurvedPanel.CurveMode = GALVITRO2.CornerCurveMode.All
        Me.ContentCurvedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentCurvedPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentCurvedPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ContentCurvedPanel.Name = "Panel_Home2A"
        Me.ContentCurvedPanel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.ContentCurvedPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(299), 1546)
        Me.ContentCurvedPanel.TabIndex = 1009
        '
        'ProcedureTree
        '
        Me.ProcedureTree.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ProcedureTree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ProcedureTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProcedureTree.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.ProcedureTree.ForeColor = System.Drawing.Color.Black
        Me.ProcedureTree.HotTracking = True
        Me.ProcedureTree.ItemHeight = ConstantTable2.ConstantHashValue(87)
        Me.ProcedureTree.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(356))
        Me.ProcedureTree.Name = "TreeView_Recent"
        Me.ProcedureTree.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(297), 1532)
        Me.ProcedureTree.TabIndex = 38
        '
        'NavigationPanel
        '
        Me.NavigationPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NavigationPanel.Controls.Add(Me.MessagePanel)
        Me.NavigationPanel.Controls.Add(Me.ToolPanel)
        Me.NavigationPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavigationPanel.Location = New System.Drawing.Point(1, 0)
        Me.NavigationPanel.Name = "Panel_Home2AA"
        Me.NavigationPanel.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.NavigationPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(356))
        Me.NavigationPanel.TabIndex = 105
        '
        'MessagePanel
        '
        Me.MessagePanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MessagePanel.Controls.Add(Me.NextButton)
        Me.MessagePanel.Controls.Add(Me.MessageLabel)
        Me.MessagePanel.Controls.Add(Me.PreviousButton)
        Me.MessagePanel.Controls.Add(Me.HelpButton)
        Me.MessagePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.MessagePanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(10), ConstantTable2.ConstantHashValue(22))
        Me.MessagePanel.Name = "Panel_Home2A1"
        Me.MessagePanel.Padding = New System.Windows.Forms.Padding(3)
        Me.MessagePanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1309), ConstantTable2.ConstantHashValue(112))
        Me.MessagePanel.TabIndex = 1009
        '
        'NextButton
        '
        Me.NextButton.BackColor = System.Drawing.Color.Transparent
        Me.NextButton.BackgroundImage = CType(resources.GetObject("biry.BackgroundImage"), System.Drawing.Image)
        Me.NextButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NextButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.NextButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NextButton.FlatAppearance.BorderSize = 0
        Me.NextButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.NextButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.NextButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NextButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.NextButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.NextButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NextButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(678), 3)
        Me.NextButton.Margin = New System.Windows.Forms.Padding(2)
        Me.NextButton.Name = "Button_HomeLoad"
        Me.NextButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(166), ConstantTable2.ConstantHashValue(66))
        Me.NextButton.TabIndex = 12
        Me.NextButton.TabStop = False
        Me.NextButton.Text = "Load" & Global.Microsoft.VisualBasic.ChrW(1288)
        Me.HintToolTip.SetToolTip(Me.NextButton, "Load previously created PASS file")
        Me.NextButton.UseVisualStyleBackColor = False
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(114), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(6))
        Me.MessageLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.MessageLabel.Name = "Label_Welcome_to_PASS"
        Me.MessageLabel.Size = New System.Drawing.Size(0, ConstantTable2.ConstantHashValue(41))
        Me.MessageLabel.TabIndex = 7
        '
        'PreviousButton
        '
        Me.PreviousButton.BackColor = System.Drawing.Color.Transparent
        Me.PreviousButton.BackgroundImage = CType(resources.GetObject("birz.BackgroundImage"), System.Drawing.Image)
        Me.PreviousButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PreviousButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.PreviousButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PreviousButton.FlatAppearance.BorderSize = 0
        Me.PreviousButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PreviousButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PreviousButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PreviousButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.PreviousButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.PreviousButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PreviousButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(340), 3)
        Me.PreviousButton.Margin = New System.Windows.Forms.Padding(2)
        Me.PreviousButton.Name = "Button_HomeSave"
        Me.PreviousButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(166), ConstantTable2.ConstantHashValue(66))
        Me.PreviousButton.TabIndex = 11
        Me.PreviousButton.TabStop = False
        Me.PreviousButton.Text = "Save" & Global.Microsoft.VisualBasic.ChrW(1288)
        Me.HintToolTip.SetToolTip(Me.PreviousButton, "Save current output window to PASS file")
        Me.PreviousButton.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.Color.Transparent
        Me.HelpButton.BackgroundImage = CType(resources.GetObject("birw.BackgroundImage"), System.Drawing.Image)
        Me.HelpButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.HelpButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.HelpButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpButton.FlatAppearance.BorderSize = 0
        Me.HelpButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.HelpButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.HelpButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HelpButton.Location = New System.Drawing.Point(3, 3)
        Me.HelpButton.Margin = New System.Windows.Forms.Padding(2)
        Me.HelpButton.Name = "Button_HomeNew"
        Me.HelpButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(166), ConstantTable2.ConstantHashValue(66))
        Me.HelpButton.TabIndex = 10
        Me.HelpButton.TabStop = False
        Me.HelpButton.Text = "New"
        Me.HintToolTip.SetToolTip(Me.HelpButton, "Discard current output window contents")
        Me.HelpButton.UseVisualStyleBackColor = False
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.Add(Me.TitleLabel)
        Me.ToolPanel.Controls.Add(Me.TitlePanel)
        Me.ToolPanel.Controls.Add(Me.InfoPanel)
        Me.ToolPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(10), 0)
        Me.ToolPanel.Name = "Panel_Home2AA1"
        Me.ToolPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1309), ConstantTable2.ConstantHashValue(22))
        Me.ToolPanel.TabIndex = 9
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(114), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.Gray
        Me.TitleLabel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(10))
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.TitleLabel.Name = "Label_RecentButton"
        Me.TitleLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(821), ConstantTable2.ConstantHashValue(41))
        Me.TitleLabel.TabIndex = 7
        Me.TitleLabel.Text = "Recent Commands"
        '
        'TitlePanel
        '
        Me.TitlePanel.Controls.Add(Me.RunButton)
        Me.TitlePanel.Controls.Add(Me.StopButton)
        Me.TitlePanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.TitlePanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(177), 0)
        Me.TitlePanel.Name = "Panel_Home2AA11"
        Me.TitlePanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(92), ConstantTable2.ConstantHashValue(20))
        Me.TitlePanel.TabIndex = 6
        '
        'RunButton
        '
        Me.RunButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RunButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RunButton.FlatAppearance.BorderSize = 0
        Me.RunButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.RunButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RunButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RunButton.Image = Global.PASS_2025.My.Resources.Resources.Picture099
        Me.RunButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(8))
        Me.RunButton.Name = "Button_HomeRecentCollapse"
        Me.RunButton.Padding = New System.Windows.Forms.Padding(0, 0, 1, 1)
        Me.RunButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(87), ConstantTable2.ConstantHashValue(87))
        Me.RunButton.TabIndex = 5
        Me.RunButton.TabStop = False
        Me.HintToolTip.SetToolTip(Me.RunButton, "Collapse")
        Me.RunButton.UseVisualStyleBackColor = False
        '
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.StopButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StopButton.FlatAppearance.BorderSize = 0
        Me.StopButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.StopButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.StopButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StopButton.Image = Global.PASS_2025.My.Resources.Resources.Picture100
        Me.StopButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(9), ConstantTable2.ConstantHashValue(8))
        Me.StopButton.Name = "Button_HomeRecentExpand"
        Me.StopButton.Padding = New System.Windows.Forms.Padding(0, 0, 1, 1)
        Me.StopButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(87), ConstantTable2.ConstantHashValue(87))
        Me.StopButton.TabIndex = 4
        Me.StopButton.TabStop = False
        Me.HintToolTip.SetToolTip(Me.StopButton, "Expand in New Window")
        Me.StopButton.UseVisualStyleBackColor = False
        '
        'InfoPanel
        '
        Me.InfoPanel.BackColor = System.Drawing.Color.DimGray
        Me.InfoPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.InfoPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(20))
        Me.InfoPanel.Name = "Panel_Home2AA2"
        Me.InfoPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1309), 1)
        Me.InfoPanel.TabIndex = 9
        '
        'ActionPanel
        '
        Me.ActionPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ActionPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.ActionPanel.Location = New System.Drawing.Point(0, 0)
        Me.ActionPanel.Name = "Panel_uu"
        Me.ActionPanel.Size = New System.Drawing.Size(1, 3299)
        Me.ActionPanel.TabIndex = 28
        '
        'FilterPanel
        '
        Me.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.FilterPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(298), 0)
        Me.FilterPanel.Name = "Panel_Home2A4"
        Me.FilterPanel.Size = New System.Drawing.Size(1, 3299)
        Me.FilterPanel.TabIndex = 472
        '
        'SummaryPanel
        '
        Me.SummaryPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.SummaryPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SummaryPanel.Controls.Add(Me.PreviewPanel)
        Me.SummaryPanel.Controls.Add(Me.DetailPanel)
        Me.SummaryPanel.Controls.Add(Me.GridPanel)
        Me.SummaryPanel.Controls.Add(Me.LegendPanel)
        Me.SummaryPanel.Curvature = 5
        Me.SummaryPanel.CurveMode = GALVITRO2.CornerCurveMode.All
        Me.SummaryPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SummaryPanel.Location = New System.Drawing.Point(0, 0)
        Me.SummaryPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SummaryPanel.Name = "Panel_Home2AAA"
        Me.SummaryPanel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.SummaryPanel.Size = New System.Drawing.Size(983, 1546)
        Me.SummaryPanel.TabIndex = 1146
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.ButtonPanel)
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(22))
        Me.PreviewPanel.Name = "Panel_Home2AAA1"
        Me.PreviewPanel.Padding = New System.Windows.Forms.Padding(7, 6, 0, 0)
        Me.PreviewPanel.Size = New System.Drawing.Size(4239, 764)
        Me.PreviewPanel.TabIndex = 833
        '
        'ButtonPanel
        '
        Me.ButtonPanel.AutoScroll = True
        Me.ButtonPanel.BackColor = System.Drawing.Color.White
        Me.ButtonPanel.Controls.Add(Me.OpenButton)
        Me.ButtonPanel.Controls.Add(Me.SaveButton)
        Me.ButtonPanel.Controls.Add(Me.ApplyButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(6))
        Me.ButtonPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPanel.Name = "Panel_Home2AAA11"
        Me.ButtonPanel.Size = New System.Drawing.Size(988, ConstantTable2.ConstantHashValue(581))
        Me.ButtonPanel.TabIndex = 39
        '
        'OpenButton
        '
        Me.OpenButton.BackColor = System.Drawing.Color.Transparent
        Me.OpenButton.ContextMenuStrip = Me.ContextMenu
        Me.OpenButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OpenButton.FlatAppearance.BorderSize = 0
        Me.OpenButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.OpenButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.OpenButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OpenButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.OpenButton.ForeColor = System.Drawing.Color.Black
        Me.OpenButton.Image = Global.PASS_2025.My.Resources.Resources.BitmapAsset107
        Me.OpenButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OpenButton.Location = New System.Drawing.Point(3, 3)
        Me.OpenButton.Name = "Button_HomeGuide2"
        Me.OpenButton.Padding = New System.Windows.Forms.Padding(0, 14, 0, 0)
        Me.OpenButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(1790))
        Me.OpenButton.TabIndex = 0
        Me.OpenButton.Text = "Recent    Commands"
        Me.OpenButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OpenButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OpenButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.Transparent
        Me.SaveButton.ContextMenuStrip = Me.ContextMenu
        Me.SaveButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.SaveButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage090
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1290), 3)
        Me.SaveButton.Name = "Button_HomeWindowGuide"
        Me.SaveButton.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.SaveButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(522), ConstantTable2.ConstantHashValue(252))
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Window Guide"
        Me.SaveButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.Color.Transparent
        Me.ApplyButton.ContextMenuStrip = Me.ContextMenu
        Me.ApplyButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ApplyButton.FlatAppearance.BorderSize = 0
        Me.ApplyButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ApplyButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ApplyButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(113))
        Me.ApplyButton.ForeColor = System.Drawing.Color.Black
        Me.ApplyButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage005
        Me.ApplyButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApplyButton.Location = New System.Drawing.Point(3, ConstantTable2.ConstantHashValue(659))
        Me.ApplyButton.Name = "Button_HomeGettingStarted"
        Me.ApplyButton.Size = New System.Drawing.Size(3171, ConstantTable2.ConstantHashValue(66))
        Me.ApplyButton.TabIndex = 2
        Me.ApplyButton.Text = "Getting Started"
        Me.ApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApplyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'DetailPanel
        '
        Me.DetailPanel.BackColor = System.Drawing.Color.White
        Me.DetailPanel.Controls.Add(Me.ToolPanel2)
        Me.DetailPanel.Controls.Add(Me.LabelTwentySeven)
        Me.DetailPanel.Controls.Add(Me.ExportButton)
        Me.DetailPanel.Controls.Add(Me.SettingsButton)
        Me.DetailPanel.Controls.Add(Me.PrintButton)
        Me.DetailPanel.Controls.Add(Me.CloseButton)
        Me.DetailPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DetailPanel.Location = New System.Drawing.Point(1, 0)
        Me.DetailPanel.Name = "Panel_Home2AAA111"
        Me.DetailPanel.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.DetailPanel.Size = New System.Drawing.Size(4239, ConstantTable2.ConstantHashValue(22))
        Me.DetailPanel.TabIndex = 105
        '
        'ToolPanel2
        '
        Me.ToolPanel2.BackColor = System.Drawing.Color.DimGray
        Me.ToolPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolPanel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(10), ConstantTable2.ConstantHashValue(20))
        Me.ToolPanel2.Name = "Panel_HomeApp"
        Me.ToolPanel2.Size = New System.Drawing.Size(1003, 1)
        Me.ToolPanel2.TabIndex = 4
        '
        'LabelTwentySeven
        '
        Me.LabelTwentySeven.AutoSize = True
        Me.LabelTwentySeven.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(114), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTwentySeven.ForeColor = System.Drawing.Color.Gray
        Me.LabelTwentySeven.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(10))
        Me.LabelTwentySeven.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTwentySeven.Name = "Label_HomeWindow"
        Me.LabelTwentySeven.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(41))
        Me.LabelTwentySeven.TabIndex = 1
        Me.LabelTwentySeven.Text = "Ribbon Layout"
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.BackColor = System.Drawing.Color.Transparent
        Me.ExportButton.BackgroundImage = CType(resources.GetObject("birt.BackgroundImage"), System.Drawing.Image)
        Me.ExportButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ExportButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExportButton.FlatAppearance.BorderSize = 0
        Me.ExportButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ExportButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ExportButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExportButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.ExportButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage060
        Me.ExportButton.Location = New System.Drawing.Point(1232, 2)
        Me.ExportButton.Name = "Button_HomeApp"
        Me.ExportButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(112))
        Me.ExportButton.TabIndex = 1
        Me.ExportButton.TabStop = False
        Me.HintToolTip.SetToolTip(Me.ExportButton, "Expand")
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'SettingsButton
        '
        Me.SettingsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SettingsButton.BackColor = System.Drawing.Color.Transparent
        Me.SettingsButton.BackgroundImage = CType(resources.GetObject("bisa.BackgroundImage"), System.Drawing.Image)
        Me.SettingsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SettingsButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SettingsButton.FlatAppearance.BorderSize = 0
        Me.SettingsButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.SettingsButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SettingsButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SettingsButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.SettingsButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SettingsButton.Location = New System.Drawing.Point(1544, 2)
        Me.SettingsButton.Margin = New System.Windows.Forms.Padding(2)
        Me.SettingsButton.Name = "Button_HomeAppCollapse"
        Me.SettingsButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(523), ConstantTable2.ConstantHashValue(112))
        Me.SettingsButton.TabIndex = 13
        Me.SettingsButton.TabStop = False
        Me.SettingsButton.Text = "Collapse"
        Me.HintToolTip.SetToolTip(Me.SettingsButton, "Collapse the Ribbon")
        Me.SettingsButton.UseVisualStyleBackColor = False
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintButton.BackColor = System.Drawing.Color.Transparent
        Me.PrintButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PrintButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PrintButton.FlatAppearance.BorderSize = 0
        Me.PrintButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.PrintButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.PrintButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrintButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.PrintButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage061
        Me.PrintButton.Location = New System.Drawing.Point(4542, 2)
        Me.PrintButton.Name = "Button_App_Left"
        Me.PrintButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(112))
        Me.PrintButton.TabIndex = 2
        Me.PrintButton.TabStop = False
        Me.HintToolTip.SetToolTip(Me.PrintButton, "Scroll Left")
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CloseButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CloseButton.FlatAppearance.BorderSize = 0
        Me.CloseButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CloseButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.CloseButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage059
        Me.CloseButton.Location = New System.Drawing.Point(4293, 2)
        Me.CloseButton.Name = "Button_App_Right"
        Me.CloseButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(112))
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.TabStop = False
        Me.HintToolTip.SetToolTip(Me.CloseButton, "Scroll Right")
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'GridPanel
        '
        Me.GridPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.GridPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridPanel.Location = New System.Drawing.Point(0, 0)
        Me.GridPanel.Name = "Panel_xxx"
        Me.GridPanel.Size = New System.Drawing.Size(1, 3299)
        Me.GridPanel.TabIndex = 1146
        '
        'LegendPanel
        '
        Me.LegendPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.LegendPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.LegendPanel.Location = New System.Drawing.Point(3320, 0)
        Me.LegendPanel.Name = "Panel_Home2AAA4"
        Me.LegendPanel.Size = New System.Drawing.Size(1, 3299)
        Me.LegendPanel.TabIndex = 525
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(458), CType(CType(91, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(14, Byte), Integer), ConstantTable2.ConstantHashValue(1495))
        Me.HeaderPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(458), CType(CType(91, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPanel.Controls.Add(Me.FooterPanel2)
        Me.HeaderPanel.Controls.Add(Me.SearchPanel)
        Me.HeaderPanel.Controls.Add(Me.ListPanel)
        Me.HeaderPanel.Curvature = ConstantTable2.ConstantHashValue(15)
        Me.HeaderPanel.CurveMode = GALVITRO2.CornerCurveMode.RightOnly
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.GradientMode = GALVITRO2.LinearGradientMode.Vertical
        Me.HeaderPanel.Location = New System.Drawing.Point(5, 5)
        Me.HeaderPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.HeaderPanel.Name = "Panel_Loading2AA"
        Me.HeaderPanel.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
        Me.HeaderPanel.Size = New System.Drawing.Size(3400, ConstantTable2.ConstantHashValue(214))
        Me.HeaderPanel.TabIndex = 39
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FooterPanel2.Controls.Add(Me.StatusLabel)
        Me.FooterPanel2.Controls.Add(Me.StatusPanel2)
        Me.FooterPanel2.Controls.Add(Me.ModeComboBox)
        Me.FooterPanel2.Location = New System.Drawing.Point(2035, 0)
        Me.FooterPanel2.Margin = New System.Windows.Forms.Padding(2)
        Me.FooterPanel2.Name = "Panel_Home2AAA411"
        Me.FooterPanel2.Size = New System.Drawing.Size(1540, ConstantTable2.ConstantHashValue(251))
        Me.FooterPanel2.TabIndex = 28
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(21), System.Drawing.FontStyle.Bold)
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(9), ConstantTable2.ConstantHashValue(66))
        Me.StatusLabel.Name = "Label_Search_Keyword"
        Me.StatusLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(68))
        Me.StatusLabel.TabIndex = 28
        Me.StatusLabel.Text = "Find"
        '
        'StatusPanel2
        '
        Me.StatusPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusPanel2.BackColor = System.Drawing.Color.White
        Me.StatusPanel2.Controls.Add(Me.HelpButton2)
        Me.StatusPanel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(575), ConstantTable2.ConstantHashValue(87))
        Me.StatusPanel2.Name = "Panel_SearchButtonSpace"
        Me.StatusPanel2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20))
        Me.StatusPanel2.TabIndex = 472
        '
        'HelpButton2
        '
        Me.HelpButton2.BackColor = System.Drawing.Color.White
        Me.HelpButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpButton2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpButton2.FlatAppearance.BorderSize = 0
        Me.HelpButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.HelpButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.HelpButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpButton2.ForeColor = System.Drawing.Color.White
        Me.HelpButton2.Image = CType(resources.GetObject("bity.Image"), System.Drawing.Image)
        Me.HelpButton2.Location = New System.Drawing.Point(0, 0)
        Me.HelpButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.HelpButton2.Name = "Button_Find"
        Me.HelpButton2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20))
        Me.HelpButton2.TabIndex = 2
        Me.HintToolTip.SetToolTip(Me.HelpButton2, "Find commands matching the keyword entered in the Search box.")
        Me.HelpButton2.UseVisualStyleBackColor = False
        '
        'ModeComboBox
        '
        Me.ModeComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ModeComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ModeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ModeComboBox.DropDownHeight = ConstantTable2.ConstantHashValue(136)
        Me.ModeComboBox.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ModeComboBox.FormattingEnabled = True
        Me.ModeComboBox.IntegralHeight = False
        Me.ModeComboBox.Items.AddRange(New Object() {"Recent Commands", "Favorites"})
        Me.ModeComboBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(279), ConstantTable2.ConstantHashValue(86))
        Me.ModeComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ModeComboBox.Name = "Combobox1"
        Me.ModeComboBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(79), ConstantTable2.ConstantHashValue(87))
        Me.ModeComboBox.Sorted = True
        Me.ModeComboBox.TabIndex = 1
        Me.ModeComboBox.Text = "Recent"
        '
        'SearchPanel
        '
        Me.SearchPanel.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(458), CType(CType(91, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.SearchPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SearchPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1543), ConstantTable2.ConstantHashValue(251))
        Me.SearchPanel.Name = "Panel_Loading2AA3"
        Me.SearchPanel.Size = New System.Drawing.Size(542, 1)
        Me.SearchPanel.TabIndex = 105
        '
        'ListPanel
        '
        Me.ListPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ListPanel.Controls.Add(Me.LabelTwentyEight)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(15), 0)
        Me.ListPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.ListPanel.Name = "Panel_Loading2A"
        Me.ListPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2600), ConstantTable2.ConstantHashValue(214))
        Me.ListPanel.TabIndex = 8
        '
        'LabelTwentyEight
        '
        Me.LabelTwentyEight.AutoSize = True
        Me.LabelTwentyEight.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(33))
        Me.LabelTwentyEight.ForeColor = System.Drawing.Color.White
        Me.LabelTwentyEight.Location = New System.Drawing.Point(2, ConstantTable2.ConstantHashValue(68))
        Me.LabelTwentyEight.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTwentyEight.Name = "Label_Loading4"
        Me.LabelTwentyEight.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(10))
        Me.LabelTwentyEight.TabIndex = 3
        Me.LabelTwentyEight.Text = "PASS requires a valid license key to function. If you have a license key for PASS" & _
            ", enter it here to continue. Otherwise, use the following button to try PASS:"
        '
        'BottomStatusStrip
        '
        Me.BottomStatusStrip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BottomStatusStrip.AutoSize = False
        Me.BottomStatusStrip.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(584))
        Me.BottomStatusStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.BottomStatusStrip.ImageScalingSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20))
        Me.BottomStatusStrip.Location = New System.Drawing.Point(1273, 3266)
        Me.BottomStatusStrip.Name = "Commandline_StatusStrip"
        Me.BottomStatusStrip.Padding = New System.Windows.Forms.Padding(1, 2, 1, 88)
        Me.BottomStatusStrip.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(16), ConstantTable2.ConstantHashValue(16))
        Me.BottomStatusStrip.TabIndex = 173
        Me.BottomStatusStrip.Text = "Commandline_StatusStrip"
        Me.BottomStatusStrip.Visible = False
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(265))
        Me.MainPanel.Controls.Add(Me.OrangeActionButton)
        Me.MainPanel.Controls.Add(Me.SecondaryButton)
        Me.MainPanel.Controls.Add(Me.StatusLabel2)
        Me.MainPanel.Controls.Add(Me.SidePanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(204))
        Me.MainPanel.Name = "Panel_HomeRibbonToolbar"
        Me.MainPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(147))
        Me.MainPanel.TabIndex = 56
        Me.MainPanel.Visible = False
        '
        'OrangeActionButton
        '
        Me.OrangeActionButton.BackColor = System.Drawing.Color.Transparent
        Me.OrangeActionButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.OrangeActionButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OrangeActionButton.FlatAppearance.BorderSize = 0
        Me.OrangeActionButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.OrangeActionButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.OrangeActionButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OrangeActionButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(25), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrangeActionButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.OrangeActionButton.Location = New System.Drawing.Point(3370, 0)
        Me.OrangeActionButton.Name = "Button_HideRibbonToolbar"
        Me.OrangeActionButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(21))
        Me.OrangeActionButton.TabIndex = 963
        Me.OrangeActionButton.Text = "Hide"
        Me.OrangeActionButton.UseVisualStyleBackColor = True
        '
        'SecondaryButton
        '
        Me.SecondaryButton.BackColor = System.Drawing.Color.Transparent
        Me.SecondaryButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SecondaryButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SecondaryButton.FlatAppearance.BorderSize = 0
        Me.SecondaryButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.SecondaryButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.SecondaryButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SecondaryButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(25))
        Me.SecondaryButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.SecondaryButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SecondaryButton.Location = New System.Drawing.Point(0, 0)
        Me.SecondaryButton.Margin = New System.Windows.Forms.Padding(5)
        Me.SecondaryButton.Name = "Button_HomeRibbonToolbar"
        Me.SecondaryButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(21))
        Me.SecondaryButton.TabIndex = 687
        Me.SecondaryButton.Text = "Ribbon Toolbar"
        Me.SecondaryButton.UseVisualStyleBackColor = False
        '
        'StatusLabel2
        '
        Me.StatusLabel2.AutoSize = True
        Me.StatusLabel2.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(114), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel2.Location = New System.Drawing.Point(5, 4)
        Me.StatusLabel2.Margin = New System.Windows.Forms.Padding(5)
        Me.StatusLabel2.Name = "Label_Welcome_to_PASS"
        Me.StatusLabel2.Size = New System.Drawing.Size(0, ConstantTable2.ConstantHashValue(41))
        Me.StatusLabel2.TabIndex = 7
        '
        'SidePanel
        '
        Me.SidePanel.BackColor = System.Drawing.Color.Gray
        Me.SidePanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SidePanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(21))
        Me.SidePanel.Name = "Panel_RibbonToolbar"
        Me.SidePanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), 1)
        Me.SidePanel.TabIndex = 2402
        '
        'SplitterPanel
        '
        Me.SplitterPanel.BackColor = System.Drawing.Color.Gray
        Me.SplitterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitterPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(203))
        Me.SplitterPanel.Name = "Panel_Home6"
        Me.SplitterPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), 1)
        Me.SplitterPanel.TabIndex = 190
        '
        'PanelOne
        '
        Me.PanelOne.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(507))
        Me.PanelOne.Controls.Add(Me.ContentPanel)
        Me.PanelOne.Controls.Add(Me.InputTextBox)
        Me.PanelOne.Controls.Add(Me.ResetButton)
        Me.PanelOne.Controls.Add(Me.RefreshButton)
        Me.PanelOne.Controls.Add(Me.TreePanel)
        Me.PanelOne.Controls.Add(Me.FavoritesButton)
        Me.PanelOne.Controls.Add(Me.RecentButton)
        Me.PanelOne.Controls.Add(Me.ButtonOne)
        Me.PanelOne.Controls.Add(Me.ButtonTwo)
        Me.PanelOne.Controls.Add(Me.CurrentButton)
        Me.PanelOne.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOne.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(30))
        Me.PanelOne.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelOne.Name = "Panel_HomeCommands"
        Me.PanelOne.Padding = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.PanelOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(170))
        Me.PanelOne.TabIndex = 817
        '
        'ContentPanel
        '
        Me.ContentPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContentPanel.BackColor = System.Drawing.Color.Silver
        Me.ContentPanel.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.ContentPanel.Location = New System.Drawing.Point(3322, 4)
        Me.ContentPanel.Name = "Panel_CommandsSeparator"
        Me.ContentPanel.Size = New System.Drawing.Size(1, ConstantTable2.ConstantHashValue(32))
        Me.ContentPanel.TabIndex = 3247
        '
        'InputTextBox
        '
        Me.InputTextBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(739), 5)
        Me.InputTextBox.Name = "TextBox9"
        Me.InputTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(87))
        Me.InputTextBox.TabIndex = 82
        Me.InputTextBox.Visible = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.Color.Transparent
        Me.ResetButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ResetButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ResetButton.FlatAppearance.BorderSize = 0
        Me.ResetButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ResetButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ResetButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ResetButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.ResetButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.ResetButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage056
        Me.ResetButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(170), 2)
        Me.ResetButton.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.ResetButton.Name = "Button_ToolbarSearch"
        Me.ResetButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(97))
        Me.ResetButton.TabIndex = 329
        Me.ResetButton.TabStop = False
        Me.ResetButton.Text = " "
        Me.ResetButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.ResetButton, "Find")
        Me.ResetButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.BackColor = System.Drawing.Color.Transparent
        Me.RefreshButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RefreshButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RefreshButton.FlatAppearance.BorderSize = 0
        Me.RefreshButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.RefreshButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RefreshButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RefreshButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.RefreshButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.RefreshButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage065
        Me.RefreshButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RefreshButton.Location = New System.Drawing.Point(1, 2)
        Me.RefreshButton.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.RefreshButton.Name = "Button_Home"
        Me.RefreshButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(97))
        Me.RefreshButton.TabIndex = 328
        Me.RefreshButton.TabStop = False
        Me.RefreshButton.Text = " Home"
        Me.RefreshButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.RefreshButton, "PASS Home Page")
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'TreePanel
        '
        Me.TreePanel.BackColor = System.Drawing.Color.LightGray
        Me.TreePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreePanel.Location = New System.Drawing.Point(2, 0)
        Me.TreePanel.Name = "Panel_loading44"
        Me.TreePanel.Size = New System.Drawing.Size(1670, 1)
        Me.TreePanel.TabIndex = 816
        '
        'FavoritesButton
        '
        Me.FavoritesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FavoritesButton.AnimationSpeed = 0
        Me.FavoritesButton.BackColor = System.Drawing.Color.Transparent
        Me.FavoritesButton.ButtonHeight = 0
        Me.FavoritesButton.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.FavoritesButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.FavoritesButton.ButtonWidth = 0
        Me.FavoritesButton.CustomButtonHeight = 0
        Me.FavoritesButton.CustomButtonPadding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.FavoritesButton.CustomButtonShow = True
        Me.FavoritesButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FavoritesButton.FlatAppearance.BorderSize = 0
        Me.FavoritesButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.FavoritesButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.FavoritesButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FavoritesButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.FavoritesButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.FavoritesButton.Image = Global.PASS_2025.My.Resources.Resources.Picture076
        Me.FavoritesButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FavoritesButton.LabelFont = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(92))
        Me.FavoritesButton.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.FavoritesButton.Location = New System.Drawing.Point(4562, 2)
        Me.FavoritesButton.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.FavoritesButton.Name = "Button_HomeFavorites"
        Me.FavoritesButton.popupHelper = Nothing
        Me.FavoritesButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(97))
        Me.FavoritesButton.TabIndex = 768
        Me.FavoritesButton.TabStop = False
        Me.FavoritesButton.Text = "New"
        Me.FavoritesButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.FavoritesButton, "Favorite commands")
        Me.FavoritesButton.UseVisualStyleBackColor = False
        '
        'RecentButton
        '
        Me.RecentButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecentButton.AnimationSpeed = 0
        Me.RecentButton.BackColor = System.Drawing.Color.Transparent
        Me.RecentButton.ButtonHeight = 0
        Me.RecentButton.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RecentButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.RecentButton.ButtonWidth = 0
        Me.RecentButton.CustomButtonHeight = 0
        Me.RecentButton.CustomButtonText = ""
        Me.RecentButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RecentButton.FlatAppearance.BorderSize = 0
        Me.RecentButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.RecentButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RecentButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RecentButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.RecentButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.RecentButton.Image = Global.PASS_2025.My.Resources.Resources.Picture083
        Me.RecentButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RecentButton.LabelFont = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(92))
        Me.RecentButton.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.RecentButton.Location = New System.Drawing.Point(791, 2)
        Me.RecentButton.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.RecentButton.Name = "Button_HomeRecent"
        Me.RecentButton.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.RecentButton.popupHelper = Nothing
        Me.RecentButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(248), ConstantTable2.ConstantHashValue(97))
        Me.RecentButton.TabIndex = 420
        Me.RecentButton.TabStop = False
        Me.RecentButton.Text = "Save" & Global.Microsoft.VisualBasic.ChrW(1288)
        Me.RecentButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.RecentButton, "Recent commands")
        Me.RecentButton.UseVisualStyleBackColor = False
        '
        'ButtonOne
        '
        Me.ButtonOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOne.BackColor = System.Drawing.Color.Transparent
        Me.ButtonOne.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonOne.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonOne.FlatAppearance.BorderSize = 0
        Me.ButtonOne.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonOne.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonOne.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOne.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.ButtonOne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.ButtonOne.Image = Global.PASS_2025.My.Resources.Resources.Picture118
        Me.ButtonOne.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonOne.Location = New System.Drawing.Point(3328, 2)
        Me.ButtonOne.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonOne.Name = "Button_WindowList"
        Me.ButtonOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(97))
        Me.ButtonOne.TabIndex = 92
        Me.ButtonOne.TabStop = False
        Me.ButtonOne.Text = "&Window List"
        Me.ButtonOne.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.ButtonOne, "Show Open Outputs Window")
        Me.ButtonOne.UseVisualStyleBackColor = False
        '
        'ButtonTwo
        '
        Me.ButtonTwo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonTwo.BackColor = System.Drawing.Color.Transparent
        Me.ButtonTwo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTwo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonTwo.FlatAppearance.BorderSize = 0
        Me.ButtonTwo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonTwo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonTwo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTwo.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.ButtonTwo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.ButtonTwo.Image = Global.PASS_2025.My.Resources.Resources.Picture116
        Me.ButtonTwo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonTwo.Location = New System.Drawing.Point(3378, 2)
        Me.ButtonTwo.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonTwo.Name = "Button_ShowGallery"
        Me.ButtonTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(97))
        Me.ButtonTwo.TabIndex = 499
        Me.ButtonTwo.TabStop = False
        Me.ButtonTwo.Text = "Gallery"
        Me.ButtonTwo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.ButtonTwo, "Show Gallery Window")
        Me.ButtonTwo.UseVisualStyleBackColor = False
        '
        'CurrentButton
        '
        Me.CurrentButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentButton.AnimationSpeed = 0
        Me.CurrentButton.BackColor = System.Drawing.Color.Transparent
        Me.CurrentButton.ButtonCount = 0
        Me.CurrentButton.ButtonHeight = 0
        Me.CurrentButton.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.CurrentButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.CurrentButton.ButtonWidth = 0
        Me.CurrentButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CurrentButton.FlatAppearance.BorderSize = 0
        Me.CurrentButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CurrentButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CurrentButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CurrentButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.CurrentButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.CurrentButton.Image = Global.PASS_2025.My.Resources.Resources.Picture080
        Me.CurrentButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CurrentButton.LabelFont = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(92))
        Me.CurrentButton.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.CurrentButton.Location = New System.Drawing.Point(859, 2)
        Me.CurrentButton.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.CurrentButton.Name = "Button_HomeCurrent"
        Me.CurrentButton.popupHelper = Nothing
        Me.CurrentButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(97))
        Me.CurrentButton.TabIndex = 138
        Me.CurrentButton.TabStop = False
        Me.CurrentButton.Text = "Current Command"
        Me.CurrentButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HintToolTip.SetToolTip(Me.CurrentButton, "Return to current command window")
        Me.CurrentButton.UseVisualStyleBackColor = False
        '
        'PanelFive
        '
        Me.PanelFive.Controls.Add(Me.MainMenu)
        Me.PanelFive.Controls.Add(Me.BackPanel)
        Me.PanelFive.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFive.Location = New System.Drawing.Point(0, 0)
        Me.PanelFive.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelFive.Name = "Panel_HomeRibbonMenubar"
        Me.PanelFive.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(30))
        Me.PanelFive.TabIndex = 81
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189))
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainMenu.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(6))
        Me.MainMenu.ImageScalingSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(20))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TileMenuItem, Me.Menu_View, Me.Menu_Procedures, Me.Menu_Tools, Me.TopMenuItemSecond, Me.Menu_Help, Me.CascadeMenuItem, Me.Menu_Alpha})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MainMenu.Size = New System.Drawing.Size(4865, ConstantTable2.ConstantHashValue(30))
        Me.MainMenu.TabIndex = 2
        Me.MainMenu.Text = "MainMenu"
        '
        'TileMenuItem
        '
        Me.TileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArrangeMenuItem, Me.ArrangeSeparator, Me.CloseMenuItem})
        Me.TileMenuItem.Name = "Menu_File"
        Me.TileMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(101), ConstantTable2.ConstantHashValue(87))
        Me.TileMenuItem.Text = "&File"
        '
        'ArrangeMenuItem
        '
        Me.ArrangeMenuItem.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage066
        Me.ArrangeMenuItem.Name = "Menu_File_NewTab"
        Me.ArrangeMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1146), ConstantTable2.ConstantHashValue(66))
        Me.ArrangeMenuItem.Text = "Create &New Tab"
        '
        'ArrangeSeparator
        '
        Me.ArrangeSeparator.Name = "ToolStripSeparator6"
        Me.ArrangeSeparator.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(6))
        '
        'CloseMenuItem
        '
        Me.CloseMenuItem.Name = "Menu_File_Exit"
        Me.CloseMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1146), ConstantTable2.ConstantHashValue(66))
        Me.CloseMenuItem.Text = "Exit PASS"
        '
        'Menu_View
        '
        Me.Menu_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtraMenuItemOne, Me.ExtraMenuSeparator, Me.FileMenuItem, Me.EditMenuItem, Me.ViewMenuItem, Me.FileSeparator, Me.NewMenuItem, Me.OpenMenuItem, Me.ViewSeparator, Me.Menu_View_AppZoom})
        Me.Menu_View.Name = "Menu_View"
        Me.Menu_View.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(33), ConstantTable2.ConstantHashValue(87))
        Me.Menu_View.Text = "View"
        '
        'ExtraMenuItemOne
        '
        Me.ExtraMenuItemOne.Name = "Menu_View_HomeTab"
        Me.ExtraMenuItemOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemOne.Text = "Home Tab"
        '
        'ExtraMenuSeparator
        '
        Me.ExtraMenuSeparator.Name = "ToolStripSeparator124"
        Me.ExtraMenuSeparator.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(6))
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage060
        Me.FileMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.FileMenuItem.Name = "Menu_View_RibbonDown"
        Me.FileMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(66))
        Me.FileMenuItem.Text = "Ribbon Largest"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage061
        Me.EditMenuItem.Name = "Menu_View_RibbonUp"
        Me.EditMenuItem.Padding = New System.Windows.Forms.Padding(3, 1, 0, 1)
        Me.EditMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(66))
        Me.EditMenuItem.Text = "Ribbon Smallest"
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage059
        Me.ViewMenuItem.Name = "Menu_View_RibbonUser"
        Me.ViewMenuItem.Padding = New System.Windows.Forms.Padding(3, 1, 0, 1)
        Me.ViewMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(66))
        Me.ViewMenuItem.Text = "Ribbon User Defined"
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = "ToolStripSeparator125"
        Me.FileSeparator.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(6))
        '
        'NewMenuItem
        '
        Me.NewMenuItem.Image = Global.PASS_2025.My.Resources.Resources.Picture100
        Me.NewMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewMenuItem.Name = "Menu_View_Status"
        Me.NewMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(66))
        Me.NewMenuItem.Text = "Status Bar"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Image = Global.PASS_2025.My.Resources.Resources.Picture099
        Me.OpenMenuItem.Name = "Menu_View_RibbonToolbar"
        Me.OpenMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(66))
        Me.OpenMenuItem.Text = "Ribbon Toolbar"
        '
        'ViewSeparator
        '
        Me.ViewSeparator.Name = "ToolStripSeparator126"
        Me.ViewSeparator.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_View_AppZoom
        '
        Me.Menu_View_AppZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtraMenuItemOne2, Me.ExtraMenuItemTwo2, Me.ExtraMenuItemThree, Me.ExtraMenuItemFour, Me.ExtraMenuItemFive})
        Me.Menu_View_AppZoom.Name = "Menu_View_Zoom"
        Me.Menu_View_AppZoom.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(66))
        Me.Menu_View_AppZoom.Text = "Zoom"
        '
        'ExtraMenuItemOne2
        '
        Me.ExtraMenuItemOne2.Name = "Menu_View_Zoom50"
        Me.ExtraMenuItemOne2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemOne2.Text = "50%"
        '
        'ExtraMenuItemTwo2
        '
        Me.ExtraMenuItemTwo2.Name = "Menu_Format_Zoom75"
        Me.ExtraMenuItemTwo2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemTwo2.Text = "75%"
        '
        'ExtraMenuItemThree
        '
        Me.ExtraMenuItemThree.Name = "Menu_View_Zoom100"
        Me.ExtraMenuItemThree.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemThree.Text = "100%"
        '
        'ExtraMenuItemFour
        '
        Me.ExtraMenuItemFour.Name = "Menu_Format_Zoom150"
        Me.ExtraMenuItemFour.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemFour.Text = "150%"
        '
        'ExtraMenuItemFive
        '
        Me.ExtraMenuItemFive.Name = "Menu_Format_Zoom200"
        Me.ExtraMenuItemFive.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(66))
        Me.ExtraMenuItemFive.Text = "200%"
        '
        'Menu_Procedures
        '
        Me.Menu_Procedures.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_Separator4})
        Me.Menu_Procedures.Name = "Menu_Procedures"
        Me.Menu_Procedures.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(47), ConstantTable2.ConstantHashValue(87))
        Me.Menu_Procedures.Text = "Procedures"
        '
        'Menu_Tools_Separator4
        '
        Me.Menu_Tools_Separator4.Name = "ToolStripSeparator69"
        Me.Menu_Tools_Separator4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools
        '
        Me.Menu_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_ProbCalculator, Me.TopMenuSeparatorFirst, Me.Menu_Tools_SDEstimator, Me.Menu_Tools_Means2Sm, Me.ToolsSeparatorTwo, Me.Menu_Tools_ORProp, Me.Menu_Tools_ChiSquare, Me.Menu_Tools_KappaEst, Me.ToolbarSeparator, Me.Menu_Tools_SurvivalConversion, Me.CloseSeparator, Me.Menu_Tools_RandomizationLists, Me.Menu_Tools_Simulator, Me.ToolsSeparatorOne, Me.TopMenuItemFirst, Me.Menu_Alpha_Separator2, Me.Menu_Tools_Validation})
        Me.Menu_Tools.Name = "Menu_Tools"
        Me.Menu_Tools.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(97), ConstantTable2.ConstantHashValue(87))
        Me.Menu_Tools.Text = "Tools"
        '
        'Menu_Tools_ProbCalculator
        '
        Me.Menu_Tools_ProbCalculator.Name = "Menu_Tools_ProbCalculator"
        Me.Menu_Tools_ProbCalculator.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_ProbCalculator.Text = "Probability Calculator"
        '
        'TopMenuSeparatorFirst
        '
        Me.TopMenuSeparatorFirst.Name = "ToolStripSeparator15"
        Me.TopMenuSeparatorFirst.Size = New System.Drawing.Size(78, ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_SDEstimator
        '
        Me.Menu_Tools_SDEstimator.Name = "Menu_Tools_SDEstimator"
        Me.Menu_Tools_SDEstimator.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_SDEstimator.Text = "Plausible Ranges for a Variance"
        '
        'Menu_Tools_Means2Sm
        '
        Me.Menu_Tools_Means2Sm.Name = "Menu_Tools_Means2Sm"
        Me.Menu_Tools_Means2Sm.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Means2Sm.Text = "Means - 2 Sample"
        '
        'ToolsSeparatorTwo
        '
        Me.ToolsSeparatorTwo.Name = "ToolStripSeparator16"
        Me.ToolsSeparatorTwo.Size = New System.Drawing.Size(78, ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_ORProp
        '
        Me.Menu_Tools_ORProp.Name = "Menu_Tools_ORProp"
        Me.Menu_Tools_ORProp.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_ORProp.Text = "Proportions - 2 Sample"
        '
        'Menu_Tools_ChiSquare
        '
        Me.Menu_Tools_ChiSquare.Name = "Menu_Tools_ChiSquare"
        Me.Menu_Tools_ChiSquare.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_ChiSquare.Text = "Chi-Square, L x M (Pearson's Chi-Square Test)"
        '
        'Menu_Tools_KappaEst
        '
        Me.Menu_Tools_KappaEst.Name = "Menu_Tools_KappaEst"
        Me.Menu_Tools_KappaEst.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_KappaEst.Text = "Kappa L x M"
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolStripSeparator10"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(78, ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_SurvivalConversion
        '
        Me.Menu_Tools_SurvivalConversion.Name = "Menu_Tools_SurvivalConversion"
        Me.Menu_Tools_SurvivalConversion.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_SurvivalConversion.Text = "Response Rate Conversion"
        '
        'CloseSeparator
        '
        Me.CloseSeparator.Name = "ToolStripSeparator11"
        Me.CloseSeparator.Size = New System.Drawing.Size(78, ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_RandomizationLists
        '
        Me.Menu_Tools_RandomizationLists.Name = "Menu_Tools_RandomizationLists"
        Me.Menu_Tools_RandomizationLists.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_RandomizationLists.Text = "Randomization"
        '
        'Menu_Tools_Simulator
        '
        Me.Menu_Tools_Simulator.Name = "Menu_Tools_Simulator"
        Me.Menu_Tools_Simulator.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Simulator.Text = "Simulation Experiment"
        '
        'ToolsSeparatorOne
        '
        Me.ToolsSeparatorOne.Name = "ToolStripSeparator149"
        Me.ToolsSeparatorOne.Size = New System.Drawing.Size(78, ConstantTable2.ConstantHashValue(6))
        '
        'TopMenuItemFirst
        '
        Me.TopMenuItemFirst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_Macros_Home, Me.Menu_Tools_Macros_Play})
        Me.TopMenuItemFirst.Name = "Menu_Tools_Macros"
        Me.TopMenuItemFirst.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.TopMenuItemFirst.Text = "Macros"
        '
        'Menu_Tools_Macros_Home
        '
        Me.Menu_Tools_Macros_Home.Name = "Menu_Tools_Macros_Home"
        Me.Menu_Tools_Macros_Home.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(36), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Macros_Home.Text = "Home"
        '
        'Menu_Tools_Macros_Play
        '
        Me.Menu_Tools_Macros_Play.Name = "Menu_Tools_Macros_Play"
        Me.Menu_Tools_Macros_Play.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(36), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Macros_Play.Text = "Play"
        '
        'Menu_Alpha_Separator2
        '
        Me.Menu_Alpha_Separator2.Name = "ToolStripSeparatorMacros"
        Me.Menu_Alpha_Separator2.Size = New System.Drawing.Size(78, ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_Validation
        '
        Me.Menu_Tools_Validation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_InstallValidationTool, Me.Menu_Tools_ProcValidationTool})
        Me.Menu_Tools_Validation.Name = "Menu_Tools_Validation"
        Me.Menu_Tools_Validation.Size = New System.Drawing.Size(2036, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Validation.Text = "Validate PASS Installation"
        '
        'Menu_Tools_InstallValidationTool
        '
        Me.Menu_Tools_InstallValidationTool.Image = Global.PASS_2025.My.Resources.Resources.Picture092
        Me.Menu_Tools_InstallValidationTool.Name = "Menu_Tools_InstallValidationTool"
        Me.Menu_Tools_InstallValidationTool.Size = New System.Drawing.Size(3196, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_InstallValidationTool.Text = "Installation Validation Tool"
        '
        'Menu_Tools_ProcValidationTool
        '
        Me.Menu_Tools_ProcValidationTool.Image = Global.PASS_2025.My.Resources.Resources.Picture093
        Me.Menu_Tools_ProcValidationTool.Name = "Menu_Tools_ProcValidationTool"
        Me.Menu_Tools_ProcValidationTool.Size = New System.Drawing.Size(3196, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_ProcValidationTool.Text = "PASS Validation Tool"
        '
        'TopMenuItemSecond
        '
        Me.TopMenuItemSecond.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Window_PASSHome, Me.Menu_Window_Separator1, Me.Menu_Window_Output, Me.Menu_Window_OutputGallery, Me.Menu_Window_OutputSpreadsheet, Me.Menu_Window_Separator2, Me.Menu_Window_OutputSaved1, Me.Menu_Window_OutputSaved2, Me.Menu_Window_OutputSaved3, Me.Menu_Window_OutputSaved4, Me.Menu_Window_OutputSaved5, Me.WindowMenuSeparator, Me.Menu_Window_Favorites, Me.Menu_Window_Recent, Me.Menu_Window_Separator, Me.Menu_Window_Last1, Me.Menu_Window_Last2, Me.Menu_Window_Last3, Me.Menu_Window_Last4, Me.Menu_Window_Last5, Me.Menu_Window_Last6})
        Me.TopMenuItemSecond.Name = "Menu_Window"
        Me.TopMenuItemSecond.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(87))
        Me.TopMenuItemSecond.Text = "Window"
        '
        'Menu_Window_PASSHome
        '
        Me.Menu_Window_PASSHome.Image = Global.PASS_2025.My.Resources.Resources.Picture117
        Me.Menu_Window_PASSHome.Name = "Menu_Window_PASSHome"
        Me.Menu_Window_PASSHome.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_PASSHome.Text = "PASS Home"
        '
        'Menu_Window_Separator1
        '
        Me.Menu_Window_Separator1.Name = "Menu_Window_Separator999"
        Me.Menu_Window_Separator1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Window_Output
        '
        Me.Menu_Window_Output.Image = Global.PASS_2025.My.Resources.Resources.Picture118
        Me.Menu_Window_Output.Name = "Menu_Window_Output"
        Me.Menu_Window_Output.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.Menu_Window_Output.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Output.Text = "&Window List"
        '
        'Menu_Window_OutputGallery
        '
        Me.Menu_Window_OutputGallery.Image = Global.PASS_2025.My.Resources.Resources.Picture116
        Me.Menu_Window_OutputGallery.Name = "Menu_Window_OutputGallery"
        Me.Menu_Window_OutputGallery.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputGallery.Text = "Gallery"
        '
        'Menu_Window_OutputSpreadsheet
        '
        Me.Menu_Window_OutputSpreadsheet.Image = Global.PASS_2025.My.Resources.Resources.Spreadsheet
        Me.Menu_Window_OutputSpreadsheet.Name = "Menu_Window_OutputSpreadsheet"
        Me.Menu_Window_OutputSpreadsheet.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputSpreadsheet.Text = "Spreadsheet"
        '
        'Menu_Window_Separator2
        '
        Me.Menu_Window_Separator2.Name = "Menu_Window_Separator2"
        Me.Menu_Window_Separator2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Window_OutputSaved1
        '
        Me.Menu_Window_OutputSaved1.Name = "Menu_Window_OutputSaved1"
        Me.Menu_Window_OutputSaved1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputSaved1.Text = "Output saved from command"
        '
        'Menu_Window_OutputSaved2
        '
        Me.Menu_Window_OutputSaved2.Name = "Menu_Window_OutputSaved2"
        Me.Menu_Window_OutputSaved2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputSaved2.Text = "Output saved from command"
        '
        'Menu_Window_OutputSaved3
        '
        Me.Menu_Window_OutputSaved3.Name = "Menu_Window_OutputSaved3"
        Me.Menu_Window_OutputSaved3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputSaved3.Text = "Output saved from command"
        '
        'Menu_Window_OutputSaved4
        '
        Me.Menu_Window_OutputSaved4.Name = "Menu_Window_OutputSaved4"
        Me.Menu_Window_OutputSaved4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputSaved4.Text = "Output saved from command"
        '
        'Menu_Window_OutputSaved5
        '
        Me.Menu_Window_OutputSaved5.Name = "Menu_Window_OutputSaved5"
        Me.Menu_Window_OutputSaved5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_OutputSaved5.Text = "Output saved from command"
        '
        'WindowMenuSeparator
        '
        Me.WindowMenuSeparator.Name = "Menu_Window_Separator69"
        Me.WindowMenuSeparator.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Window_Favorites
        '
        Me.Menu_Window_Favorites.Image = Global.PASS_2025.My.Resources.Resources.Picture076
        Me.Menu_Window_Favorites.Name = "Menu_Window_Favorites"
        Me.Menu_Window_Favorites.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.Menu_Window_Favorites.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Favorites.Text = "Favorites"
        '
        'Menu_Window_Recent
        '
        Me.Menu_Window_Recent.Image = Global.PASS_2025.My.Resources.Resources.Picture083
        Me.Menu_Window_Recent.Name = "Menu_Window_Recent"
        Me.Menu_Window_Recent.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Recent.Text = "Recent Commands"
        '
        'Menu_Window_Separator
        '
        Me.Menu_Window_Separator.Name = "Menu_Window_Separator"
        Me.Menu_Window_Separator.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(6))
        Me.Menu_Window_Separator.Visible = False
        '
        'Menu_Window_Last1
        '
        Me.Menu_Window_Last1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Menu_Window_Last1.Name = "Menu_Window_Last1"
        Me.Menu_Window_Last1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.Menu_Window_Last1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Last1.Text = "Last1"
        Me.Menu_Window_Last1.Visible = False
        '
        'Menu_Window_Last2
        '
        Me.Menu_Window_Last2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Menu_Window_Last2.Name = "Menu_Window_Last2"
        Me.Menu_Window_Last2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.Menu_Window_Last2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Last2.Text = "Last2"
        Me.Menu_Window_Last2.Visible = False
        '
        'Menu_Window_Last3
        '
        Me.Menu_Window_Last3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Menu_Window_Last3.Name = "Menu_Window_Last3"
        Me.Menu_Window_Last3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.Menu_Window_Last3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Last3.Text = "Last3"
        Me.Menu_Window_Last3.Visible = False
        '
        'Menu_Window_Last4
        '
        Me.Menu_Window_Last4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Menu_Window_Last4.Name = "Menu_Window_Last4"
        Me.Menu_Window_Last4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.Menu_Window_Last4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Last4.Text = "Last4"
        Me.Menu_Window_Last4.Visible = False
        '
        'Menu_Window_Last5
        '
        Me.Menu_Window_Last5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Menu_Window_Last5.Name = "Menu_Window_Last5"
        Me.Menu_Window_Last5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.Menu_Window_Last5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Last5.Text = "Last5"
        Me.Menu_Window_Last5.Visible = False
        '
        'Menu_Window_Last6
        '
        Me.Menu_Window_Last6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Menu_Window_Last6.Name = "Menu_Window_Last6"
        Me.Menu_Window_Last6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.Menu_Window_Last6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Last6.Text = "Last6"
        Me.Menu_Window_Last6.Visible = False
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_PASSHomeHelp, Me.Menu_Help_MoreHelp, Me.Menu_Window_Arrange, Me.Menu_Tools_Separator1, Me.Menu_Tools_Settings, Me.Menu_Tools_Update, Me.Menu_Alpha_Separator1, Me.Menu_Help_PurchaseInfo, Me.Menu_Help_DemoVideo, Me.Menu_Help_FeaturesVideo, Me.Menu_Help_LicenseKey, Me.Menu_Help_Citation, Me.Menu_Window_Close, Me.Menu_Help_Separator1, Me.Menu_Help_Support, Me.Menu_Help_Updates, Me.TopMenuSeparatorSecond, Me.Menu_Alpha_Export, Me.Menu_Window_Separator22, Me.Menu_Help_About})
        Me.Menu_Help.Name = "Menu_Help"
        Me.Menu_Help.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(87))
        Me.Menu_Help.Text = "Help"
        '
        'Menu_Help_PASSHomeHelp
        '
        Me.Menu_Help_PASSHomeHelp.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage054
        Me.Menu_Help_PASSHomeHelp.Name = "Menu_Help_PASSHomeHelp"
        Me.Menu_Help_PASSHomeHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.Menu_Help_PASSHomeHelp.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_PASSHomeHelp.Text = "&PASS Home Help"
        '
        'Menu_Help_MoreHelp
        '
        Me.Menu_Help_MoreHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_MoreHelp_QuickStart, Me.Menu_Help_MoreHelp_References})
        Me.Menu_Help_MoreHelp.Name = "Menu_Help_MoreHelp"
        Me.Menu_Help_MoreHelp.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_MoreHelp.Text = "More Help"
        '
        'Menu_Help_MoreHelp_QuickStart
        '
        Me.Menu_Help_MoreHelp_QuickStart.Name = "Menu_Help_MoreHelp_QuickStart"
        Me.Menu_Help_MoreHelp_QuickStart.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(51), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_MoreHelp_QuickStart.Text = "Quick Start"
        '
        'Menu_Help_MoreHelp_References
        '
        Me.Menu_Help_MoreHelp_References.Name = "Menu_Help_MoreHelp_References"
        Me.Menu_Help_MoreHelp_References.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(51), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_MoreHelp_References.Text = "PASS Manual"
        '
        'Menu_Window_Arrange
        '
        Me.Menu_Window_Arrange.Name = "Menu_Help_Videos"
        Me.Menu_Window_Arrange.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Arrange.Text = "PASS Videos"
        '
        'Menu_Tools_Separator1
        '
        Me.Menu_Tools_Separator1.Name = "Menu_Help_Separator"
        Me.Menu_Tools_Separator1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_Settings
        '
        Me.Menu_Tools_Settings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Tools_Run, Me.Menu_Tools_Separator2, Me.Menu_Tools_Reset, Me.Menu_Tools_Export, Me.Menu_Tools_Import, Me.Menu_Tools_Separator3, Me.Menu_Tools_Preferences})
        Me.Menu_Tools_Settings.Name = "Menu_Help_LinkSupport"
        Me.Menu_Tools_Settings.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Settings.Text = "Links && Support"
        '
        'Menu_Tools_Run
        '
        Me.Menu_Tools_Run.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Tools_Run.Name = "Menu_Help_StatxMain"
        Me.Menu_Tools_Run.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(291), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Run.Text = "&PASS Home Help"
        '
        'Menu_Tools_Separator2
        '
        Me.Menu_Tools_Separator2.Name = "NA0"
        Me.Menu_Tools_Separator2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1304), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_Reset
        '
        Me.Menu_Tools_Reset.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Tools_Reset.Name = "Menu_Help_PASSHome"
        Me.Menu_Tools_Reset.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(291), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Reset.Text = "PASS Home"
        '
        'Menu_Tools_Export
        '
        Me.Menu_Tools_Export.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Tools_Export.Name = "Menu_Help_PASSCloud"
        Me.Menu_Tools_Export.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(291), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Export.Text = "PASS Cloud Validation"
        '
        'Menu_Tools_Import
        '
        Me.Menu_Tools_Import.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Tools_Import.Name = "Menu_Help_FacebookMain"
        Me.Menu_Tools_Import.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(291), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Import.Text = "Facebook"
        '
        'Menu_Tools_Separator3
        '
        Me.Menu_Tools_Separator3.Name = "Menu_Help_Youtube_Separator"
        Me.Menu_Tools_Separator3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1304), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Tools_Preferences
        '
        Me.Menu_Tools_Preferences.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Tools_Preferences.Name = "Menu_Help_YoutubeMain"
        Me.Menu_Tools_Preferences.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(291), ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Preferences.Text = "YouTube"
        '
        'Menu_Tools_Update
        '
        Me.Menu_Tools_Update.Name = "Menu_Help_Citation_Main"
        Me.Menu_Tools_Update.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Tools_Update.Text = "Citation Info"
        '
        'Menu_Alpha_Separator1
        '
        Me.Menu_Alpha_Separator1.Name = "Menu_Help_Separator"
        Me.Menu_Alpha_Separator1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Help_PurchaseInfo
        '
        Me.Menu_Help_PurchaseInfo.Image = Global.PASS_2025.My.Resources.Resources.Picture094
        Me.Menu_Help_PurchaseInfo.Name = "Menu_Help_PurchaseInfo"
        Me.Menu_Help_PurchaseInfo.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_PurchaseInfo.Text = "Purchase Info"
        '
        'Menu_Help_DemoVideo
        '
        Me.Menu_Help_DemoVideo.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Help_DemoVideo.Name = "Menu_Help_DemoVideo"
        Me.Menu_Help_DemoVideo.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_DemoVideo.Text = "Intro Video"
        '
        'Menu_Help_FeaturesVideo
        '
        Me.Menu_Help_FeaturesVideo.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.Menu_Help_FeaturesVideo.Name = "Menu_Help_FeaturesVideo"
        Me.Menu_Help_FeaturesVideo.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_FeaturesVideo.Text = "How to Install and Validate"
        '
        'Menu_Help_LicenseKey
        '
        Me.Menu_Help_LicenseKey.Name = "Menu_Help_LicenseKey"
        Me.Menu_Help_LicenseKey.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_LicenseKey.Text = "Enter License Key"
        '
        'Menu_Help_Citation
        '
        Me.Menu_Help_Citation.Name = "Menu_Help_Citation"
        Me.Menu_Help_Citation.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_Citation.Text = "Citation Info"
        '
        'Menu_Window_Close
        '
        Me.Menu_Window_Close.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage015
        Me.Menu_Window_Close.Name = "Menu_Help_UserForum"
        Me.Menu_Window_Close.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Window_Close.Text = "RENLEVO User Forum"
        '
        'Menu_Help_Separator1
        '
        Me.Menu_Help_Separator1.Name = "NA6"
        Me.Menu_Help_Separator1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Help_Support
        '
        Me.Menu_Help_Support.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage056
        Me.Menu_Help_Support.Name = "Menu_Help_Support"
        Me.Menu_Help_Support.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_Support.Text = "&Contact"
        '
        'Menu_Help_Updates
        '
        Me.Menu_Help_Updates.Name = "Menu_Help_Updates"
        Me.Menu_Help_Updates.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_Updates.Text = "Updates"
        '
        'TopMenuSeparatorSecond
        '
        Me.TopMenuSeparatorSecond.Name = "Menu_Help_Separator69"
        Me.TopMenuSeparatorSecond.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Alpha_Export
        '
        Me.Menu_Alpha_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_InstallValidationTool, Me.Menu_Help_ProcValidationTool})
        Me.Menu_Alpha_Export.Name = "Menu_Help_Validation"
        Me.Menu_Alpha_Export.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Alpha_Export.Text = "Validate PASS Installation"
        '
        'Menu_Help_InstallValidationTool
        '
        Me.Menu_Help_InstallValidationTool.Image = Global.PASS_2025.My.Resources.Resources.Picture092
        Me.Menu_Help_InstallValidationTool.Name = "Menu_Help_InstallValidationTool"
        Me.Menu_Help_InstallValidationTool.Size = New System.Drawing.Size(3196, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_InstallValidationTool.Text = "Installation Validation Tool"
        '
        'Menu_Help_ProcValidationTool
        '
        Me.Menu_Help_ProcValidationTool.Image = Global.PASS_2025.My.Resources.Resources.Picture093
        Me.Menu_Help_ProcValidationTool.Name = "Menu_Help_ProcValidationTool"
        Me.Menu_Help_ProcValidationTool.Size = New System.Drawing.Size(3196, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_ProcValidationTool.Text = "PASS Validation Tool"
        '
        'Menu_Window_Separator22
        '
        Me.Menu_Window_Separator22.Name = "Menu_Help_Separator"
        Me.Menu_Window_Separator22.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(6))
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Name = "Menu_Help_About"
        Me.Menu_Help_About.Size = New System.Drawing.Size(738, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Help_About.Text = "About PASS"
        '
        'CascadeMenuItem
        '
        Me.CascadeMenuItem.Name = "Menu_Entry1"
        Me.CascadeMenuItem.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(87))
        Me.CascadeMenuItem.Text = ""
        '
        'Menu_Alpha
        '
        Me.Menu_Alpha.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Alpha_Settings, Me.Menu_Alpha_PurchaseInfo})
        Me.Menu_Alpha.Name = "Menu_Alpha"
        Me.Menu_Alpha.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(87))
        Me.Menu_Alpha.Text = "Training Module"
        '
        'Menu_Alpha_Settings
        '
        Me.Menu_Alpha_Settings.Name = "Menu_Alpha1"
        Me.Menu_Alpha_Settings.Size = New System.Drawing.Size(996, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Alpha_Settings.Text = "New Release--click link to view patch notes"
        '
        'Menu_Alpha_PurchaseInfo
        '
        Me.Menu_Alpha_PurchaseInfo.Image = Global.PASS_2025.My.Resources.Resources.Picture094
        Me.Menu_Alpha_PurchaseInfo.Name = "Menu_Alpha_PurchaseInfo"
        Me.Menu_Alpha_PurchaseInfo.Size = New System.Drawing.Size(996, ConstantTable2.ConstantHashValue(66))
        Me.Menu_Alpha_PurchaseInfo.Text = "Purchase Info"
        '
        'BackPanel
        '
        Me.BackPanel.AutoSize = True
        Me.BackPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackPanel.Controls.Add(Me.ActionButton)
        Me.BackPanel.Controls.Add(Me.OkButton)
        Me.BackPanel.Controls.Add(Me.BackButton)
        Me.BackPanel.Controls.Add(Me.CancelButton)
        Me.BackPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BackPanel.Location = New System.Drawing.Point(4865, 0)
        Me.BackPanel.Name = "Panel_HomeRight"
        Me.BackPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BackPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(30))
        Me.BackPanel.TabIndex = 451
        '
        'ActionButton
        '
        Me.ActionButton.BackColor = System.Drawing.Color.Transparent
        Me.ActionButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ActionButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.ActionButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ActionButton.FlatAppearance.BorderSize = 0
        Me.ActionButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ActionButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ActionButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ActionButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.ActionButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.ActionButton.Image = Global.PASS_2025.My.Resources.Resources.Picture095
        Me.ActionButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ActionButton.Location = New System.Drawing.Point(1, 1)
        Me.ActionButton.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.ActionButton.Name = "Button_PASS_Help"
        Me.ActionButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(821), ConstantTable2.ConstantHashValue(66))
        Me.ActionButton.TabIndex = 984
        Me.ActionButton.TabStop = False
        Me.ActionButton.Text = "Purchase   Info"
        Me.ActionButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HintToolTip.SetToolTip(Me.ActionButton, "Open PASS Support & FAQ page" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ActionButton.UseVisualStyleBackColor = False
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.Color.Transparent
        Me.OkButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.OkButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OkButton.FlatAppearance.BorderSize = 0
        Me.OkButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.OkButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.OkButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OkButton.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(85))
        Me.OkButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), ConstantTable2.ConstantHashValue(1194), CType(CType(82, Byte), Integer))
        Me.OkButton.Image = Global.PASS_2025.My.Resources.Resources.Picture115
        Me.OkButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), 1)
        Me.OkButton.Name = "Button_HomeHelp"
        Me.OkButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66))
        Me.OkButton.TabIndex = 687
        Me.OkButton.TabStop = False
        Me.OkButton.Tag = ""
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'BackButton
        '
        Me.BackButton.BackColor = System.Drawing.Color.Transparent
        Me.BackButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.BackButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackButton.FlatAppearance.BorderSize = 0
        Me.BackButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BackButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BackButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BackButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage054
        Me.BackButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(104), 1)
        Me.BackButton.Name = "Button_HomeQuickAccess"
        Me.BackButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66))
        Me.BackButton.TabIndex = 1
        Me.BackButton.TabStop = False
        Me.HintToolTip.SetToolTip(Me.BackButton, "PASS Home Page")
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.Color.Transparent
        Me.CancelButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.CancelButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CancelButton.FlatAppearance.BorderSize = 0
        Me.CancelButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CancelButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CancelButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CancelButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage077
        Me.CancelButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(309), 1)
        Me.CancelButton.Name = "Button_ClosePASS"
        Me.CancelButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66))
        Me.CancelButton.TabIndex = 659
        Me.CancelButton.TabStop = False
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'PanelTwo
        '
        Me.PanelTwo.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(306), CType(CType(169, Byte), Integer), ConstantTable2.ConstantHashValue(353))
        Me.PanelTwo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTwo.Location = New System.Drawing.Point(0, 0)
        Me.PanelTwo.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelTwo.Name = "Panel_Loading1A1A"
        Me.PanelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), 0)
        Me.PanelTwo.TabIndex = 1000
        '
        'LabelOne
        '
        Me.LabelOne.AutoSize = True
        Me.LabelOne.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelOne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelOne.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(206))
        Me.LabelOne.Name = "LabelNC0"
        Me.LabelOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(16))
        Me.LabelOne.TabIndex = 118
        '
        'LabelTwo
        '
        Me.LabelTwo.AutoSize = True
        Me.LabelTwo.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelTwo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwo.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(147))
        Me.LabelTwo.Name = "Label233"
        Me.LabelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(84), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwo.TabIndex = 108
        '
        'LabelThree
        '
        Me.LabelThree.AutoSize = True
        Me.LabelThree.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelThree.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelThree.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(245))
        Me.LabelThree.Name = "Label5A"
        Me.LabelThree.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(16))
        Me.LabelThree.TabIndex = 111
        '
        'LabelFour
        '
        Me.LabelFour.AutoSize = True
        Me.LabelFour.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelFour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelFour.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(149))
        Me.LabelFour.Name = "LabelNCW1A"
        Me.LabelFour.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(16))
        Me.LabelFour.TabIndex = 109
        '
        'LabelFive
        '
        Me.LabelFive.AutoSize = True
        Me.LabelFive.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelFive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelFive.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(137))
        Me.LabelFive.Name = "Label213"
        Me.LabelFive.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(16))
        Me.LabelFive.TabIndex = 27
        '
        'LabelSix
        '
        Me.LabelSix.AutoSize = True
        Me.LabelSix.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelSix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelSix.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(21), ConstantTable2.ConstantHashValue(3189))
        Me.LabelSix.Name = "Label155"
        Me.LabelSix.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(16))
        Me.LabelSix.TabIndex = 95
        '
        'LabelSeven
        '
        Me.LabelSeven.AutoSize = True
        Me.LabelSeven.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelSeven.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelSeven.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(309))
        Me.LabelSeven.Name = "Label4A18"
        Me.LabelSeven.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(17), ConstantTable2.ConstantHashValue(16))
        Me.LabelSeven.TabIndex = 114
        '
        'LabelEight
        '
        Me.LabelEight.AutoSize = True
        Me.LabelEight.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelEight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelEight.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(147))
        Me.LabelEight.Name = "Label112A"
        Me.LabelEight.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(16))
        Me.LabelEight.TabIndex = 21
        '
        'LabelNine
        '
        Me.LabelNine.AutoSize = True
        Me.LabelNine.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelNine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelNine.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(21), ConstantTable2.ConstantHashValue(887))
        Me.LabelNine.Name = "Label3A17"
        Me.LabelNine.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(16))
        Me.LabelNine.TabIndex = 97
        '
        'LabelTen
        '
        Me.LabelTen.AutoSize = True
        Me.LabelTen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(141))
        Me.LabelTen.Name = "Label5A1"
        Me.LabelTen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(16))
        Me.LabelTen.TabIndex = 119
        '
        'LabelEleven
        '
        Me.LabelEleven.AutoSize = True
        Me.LabelEleven.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelEleven.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelEleven.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(290))
        Me.LabelEleven.Name = "Label19A1"
        Me.LabelEleven.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(110), ConstantTable2.ConstantHashValue(16))
        Me.LabelEleven.TabIndex = 92
        '
        'LabelTwelve
        '
        Me.LabelTwelve.AutoSize = True
        Me.LabelTwelve.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTwelve.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwelve.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(116))
        Me.LabelTwelve.Name = "Label8AB"
        Me.LabelTwelve.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwelve.TabIndex = 32
        '
        'LabelThirteen
        '
        Me.LabelThirteen.AutoSize = True
        Me.LabelThirteen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelThirteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelThirteen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(21), ConstantTable2.ConstantHashValue(1495))
        Me.LabelThirteen.Name = "Label204"
        Me.LabelThirteen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(16))
        Me.LabelThirteen.TabIndex = 94
        '
        'LabelFourteen
        '
        Me.LabelFourteen.AutoSize = True
        Me.LabelFourteen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelFourteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelFourteen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(191))
        Me.LabelFourteen.Name = "Label212By"
        Me.LabelFourteen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(16))
        Me.LabelFourteen.TabIndex = 33
        '
        'LabelFifteen
        '
        Me.LabelFifteen.AutoSize = True
        Me.LabelFifteen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelFifteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelFifteen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(12))
        Me.LabelFifteen.Name = "Label5A13"
        Me.LabelFifteen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(177), ConstantTable2.ConstantHashValue(16))
        Me.LabelFifteen.TabIndex = 22
        '
        'LabelSixteen
        '
        Me.LabelSixteen.AutoSize = True
        Me.LabelSixteen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelSixteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelSixteen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(206))
        Me.LabelSixteen.Name = "Label3"
        Me.LabelSixteen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(16))
        Me.LabelSixteen.TabIndex = 146
        Me.LabelSixteen.Tag = "Module_Name"
        '
        'LabelSeventeen
        '
        Me.LabelSeventeen.AutoSize = True
        Me.LabelSeventeen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelSeventeen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelSeventeen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(141))
        Me.LabelSeventeen.Name = "Label33a"
        Me.LabelSeventeen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(16))
        Me.LabelSeventeen.TabIndex = 248
        '
        'LabelEighteen
        '
        Me.LabelEighteen.AutoSize = True
        Me.LabelEighteen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelEighteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelEighteen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(149))
        Me.LabelEighteen.Name = "Label33"
        Me.LabelEighteen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(16))
        Me.LabelEighteen.TabIndex = 251
        '
        'LabelNineteen
        '
        Me.LabelNineteen.AutoSize = True
        Me.LabelNineteen.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelNineteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelNineteen.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(137))
        Me.LabelNineteen.Name = "Label3A"
        Me.LabelNineteen.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(17), ConstantTable2.ConstantHashValue(16))
        Me.LabelNineteen.TabIndex = 214
        '
        'LabelTwenty
        '
        Me.LabelTwenty.AutoSize = True
        Me.LabelTwenty.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTwenty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwenty.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(309))
        Me.LabelTwenty.Name = "Label4A"
        Me.LabelTwenty.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1000), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwenty.TabIndex = 279
        '
        'LabelTwentyOne
        '
        Me.LabelTwentyOne.AutoSize = True
        Me.LabelTwentyOne.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTwentyOne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwentyOne.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(116))
        Me.LabelTwentyOne.Name = "Label3A1"
        Me.LabelTwentyOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(261), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwentyOne.TabIndex = 89
        '
        'LabelTwentyTwo
        '
        Me.LabelTwentyTwo.AutoSize = True
        Me.LabelTwentyTwo.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTwentyTwo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwentyTwo.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(386))
        Me.LabelTwentyTwo.Name = "Label4"
        Me.LabelTwentyTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwentyTwo.TabIndex = 93
        '
        'LabelTwentyThree
        '
        Me.LabelTwentyThree.AutoSize = True
        Me.LabelTwentyThree.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelTwentyThree.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwentyThree.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(843))
        Me.LabelTwentyThree.Name = "Label7513"
        Me.LabelTwentyThree.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwentyThree.TabIndex = 96
        '
        'LabelTwentyFour
        '
        Me.LabelTwentyFour.AutoSize = True
        Me.LabelTwentyFour.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTwentyFour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwentyFour.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(1529))
        Me.LabelTwentyFour.Name = "Label17"
        Me.LabelTwentyFour.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(527), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwentyFour.TabIndex = 356
        '
        'LabelTwentyFive
        '
        Me.LabelTwentyFive.AutoSize = True
        Me.LabelTwentyFive.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), System.Drawing.FontStyle.Underline)
        Me.LabelTwentyFive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwentyFive.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(2046))
        Me.LabelTwentyFive.Name = "Label19"
        Me.LabelTwentyFive.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwentyFive.TabIndex = 198
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.Label2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(1517))
        Me.Label2.Name = "Label3"
        Me.Label2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(16))
        Me.Label2.TabIndex = 199
        '
        'LabelTwentySix
        '
        Me.LabelTwentySix.AutoSize = True
        Me.LabelTwentySix.Font = New System.Drawing.Font("Calibri Light", ConstantTable2.ConstantSingleValue(56), CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelTwentySix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), ConstantTable2.ConstantHashValue(338))
        Me.LabelTwentySix.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(268))
        Me.LabelTwentySix.Name = "LabelNC4"
        Me.LabelTwentySix.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(36), ConstantTable2.ConstantHashValue(16))
        Me.LabelTwentySix.TabIndex = 221
        '
        'HintToolTip
        '
        Me.HintToolTip.AutomaticDelay = 1514
        Me.HintToolTip.AutoPopDelay = 15140
        Me.HintToolTip.InitialDelay = 1514
        Me.HintToolTip.ReshowDelay = 1514
        '
        'Menu_Window_CloseAll
        '
        Me.Menu_Window_CloseAll.Name = "Menu_Window_Last4"
        Me.Menu_Window_CloseAll.Size = New System.Drawing.Size(3313, ConstantTable2.ConstantHashValue(120))
        '
        'PASSFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(956), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(2422))
        Me.ClientSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1690), ConstantTable2.ConstantHashValue(3316))
        Me.Controls.Add(Me.PanelThree)
        Me.Controls.Add(Me.PanelTwo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(209), ConstantTable2.ConstantHashValue(817))
        Me.Name = "PASSFrm"
        Me.Text = "PASS"
        Me.ContextMenu.ResumeLayout(False)
        Me.PanelThree.ResumeLayout(False)
        Me.PanelFour.ResumeLayout(False)
        Me.SidebarPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.StatusPanel.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.ContentCurvedPanel.ResumeLayout(False)
        Me.NavigationPanel.ResumeLayout(False)
        Me.MessagePanel.ResumeLayout(False)
        Me.MessagePanel.PerformLayout()
        Me.ToolPanel.ResumeLayout(False)
        Me.ToolPanel.PerformLayout()
        Me.TitlePanel.ResumeLayout(False)
        Me.SummaryPanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.DetailPanel.ResumeLayout(False)
        Me.DetailPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.FooterPanel2.ResumeLayout(False)
        Me.FooterPanel2.PerformLayout()
        Me.StatusPanel2.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.PanelOne.ResumeLayout(False)
        Me.PanelOne.PerformLayout()
        Me.PanelFive.ResumeLayout(False)
        Me.PanelFive.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.BackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
