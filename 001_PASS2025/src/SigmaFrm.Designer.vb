Partial Class SigmaFrm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SigmaFrm))
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.TopBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.LeftContentPanel = New GALVITRO2.PanelNC()
        Me.RightContentPanel = New GALVITRO2.PanelNC()
        Me.SettingsTabs = New GALVITRO2.TabControlNC()
        Me.GeneralTab = New System.Windows.Forms.TabPage()
        Me.ListBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ListInnerPanelOne = New GALVITRO2.PanelNC()
        Me.ListHeadingUnderline = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label14 = New GALVITRO2.LabelNC()
        Me.TextBox11 = New GALVITRO2.TextBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.NameTextBox = New GALVITRO2.TextBoxNC()
        Me.NameLabel = New GALVITRO2.LabelNC()
        Me.TitleTextBox = New GALVITRO2.TextBoxNC()
        Me.DescriptionTextBox = New GALVITRO2.TextBoxNC()
        Me.ListFooterPanel = New GALVITRO2.PanelNC()
        Me.ListBorderPanelTwo = New GALVITRO2.PanelBlueBorder()
        Me.ListInnerPanelTwo = New GALVITRO2.PanelNC()
        Me.GeneralHeadingUnderline = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.GeneralPanelTwo = New GALVITRO2.PanelNC()
        Me.GeneralBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SpreadGrid = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemSix = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActiveSheetView = New FarPoint.Win.Spread.SheetView()
        Me.GeneralPanelOne = New GALVITRO2.PanelNC()
        Me.SaveButton = New GALVITRO2.ButtonNC()
        Me.ListPanel = New GALVITRO2.PanelNC()
        Me.ListLabel = New GALVITRO2.LabelNC()
        Me.RadioPanel = New GALVITRO2.PanelNC()
        Me.TitleBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TitleInnerPanel = New GALVITRO2.PanelNC()
        Me.TitleHeadingUnderline = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.FirstRadioButton = New GALVITRO2.RadioButtonNC()
        Me.SecondRadioButton = New GALVITRO2.RadioButtonNC()
        Me.PreviewTab = New System.Windows.Forms.TabPage()
        Me.PreviewBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.PreviewInnerPanel = New GALVITRO2.PanelNC()
        Me.PreviewHeadingUnderline = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.PreviewLabel = New GALVITRO2.LabelNC()
        Me.PreviewTextBox = New GALVITRO2.TextBoxNC()
        Me.PreviewFooterPanel = New GALVITRO2.PanelNC()
        Me.FooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterInnerPanel = New GALVITRO2.PanelNC()
        Me.FooterHeadingUnderline = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell04Label = New GALVITRO2.LabelNC()
        Me.Cell03Input = New GALVITRO2.TextBoxNC()
        Me.Cell05Input = New GALVITRO2.TextBoxNC()
        Me.Cell01Label = New GALVITRO2.LabelNC()
        Me.FooterPanelOne = New GALVITRO2.PanelNC()
        Me.FooterBorderPanelTwo = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanelTwo = New GALVITRO2.PanelNC()
        Me.FooterHeadingUnderlineTwo = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell02Label = New GALVITRO2.LabelNC()
        Me.ListTab = New System.Windows.Forms.TabPage()
        Me.Cell06Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell07Panel = New GALVITRO2.PanelNC()
        Me.Cell08Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell09Label = New GALVITRO2.LabelNC()
        Me.Cell10Input = New GALVITRO2.TextBoxNC()
        Me.Cell11Panel = New GALVITRO2.PanelNC()
        Me.Cell12Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell13Panel = New GALVITRO2.PanelNC()
        Me.Cell14Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell18Label = New GALVITRO2.LabelNC()
        Me.Cell15Label = New GALVITRO2.LabelNC()
        Me.Cell17Input = New GALVITRO2.TextBoxNC()
        Me.Cell16Input = New GALVITRO2.TextBoxNC()
        Me.Cell19Panel = New GALVITRO2.PanelNC()
        Me.Cell20Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell21Panel = New GALVITRO2.PanelNC()
        Me.Cell22Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell23Option = New GALVITRO2.RadioButtonNC()
        Me.Cell24Option = New GALVITRO2.RadioButtonNC()
        Me.OptionsTab = New System.Windows.Forms.TabPage()
        Me.Cell25Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell26Panel = New GALVITRO2.PanelNC()
        Me.Cell44Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell45Label = New GALVITRO2.LabelNC()
        Me.Cell46Input = New GALVITRO2.TextBoxNC()
        Me.Cell27Panel = New GALVITRO2.PanelNC()
        Me.Cell28Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell29Panel = New GALVITRO2.PanelNC()
        Me.Cell30Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell40Label = New GALVITRO2.LabelNC()
        Me.Cell31Label = New GALVITRO2.LabelNC()
        Me.Cell41Input = New GALVITRO2.TextBoxNC()
        Me.Cell42Input = New GALVITRO2.TextBoxNC()
        Me.Cell43Label = New GALVITRO2.LabelNC()
        Me.Cell32Input = New GALVITRO2.TextBoxNC()
        Me.Cell33Input = New GALVITRO2.TextBoxNC()
        Me.Cell34Label = New GALVITRO2.LabelNC()
        Me.Cell35Panel = New GALVITRO2.PanelNC()
        Me.Cell36Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell37Panel = New GALVITRO2.PanelNC()
        Me.Cell38Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell39Label = New GALVITRO2.LabelNC()
        Me.DetailsTab = New System.Windows.Forms.TabPage()
        Me.Cell47Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell48Panel = New GALVITRO2.PanelNC()
        Me.Cell49Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell50Label = New GALVITRO2.LabelNC()
        Me.Cell51Input = New GALVITRO2.TextBoxNC()
        Me.Cell52Panel = New GALVITRO2.PanelNC()
        Me.Cell53Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell54Panel = New GALVITRO2.PanelNC()
        Me.Cell55Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell56Label = New GALVITRO2.LabelNC()
        Me.Cell57Input = New GALVITRO2.TextBoxNC()
        Me.Cell58Input = New GALVITRO2.TextBoxNC()
        Me.Cell59Label = New GALVITRO2.LabelNC()
        Me.Cell60Panel = New GALVITRO2.PanelNC()
        Me.Cell61Border = New GALVITRO2.PanelBlueBorder()
        Me.Cell62Panel = New GALVITRO2.PanelNC()
        Me.Cell63Heading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Cell64Label = New GALVITRO2.LabelNC()
        Me.HistoryTab = New System.Windows.Forms.TabPage()
        Me.Cell65Border = New GALVITRO2.PanelBlueBorder()
        Me.Panel1 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline1 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label5 = New GALVITRO2.LabelNC()
        Me.TextBox4 = New GALVITRO2.TextBoxNC()
        Me.Label1 = New GALVITRO2.LabelNC()
        Me.TextBox1 = New GALVITRO2.TextBoxNC()
        Me.Panel2 = New GALVITRO2.PanelNC()
        Me.BlueBorder1 = New GALVITRO2.PanelBlueBorder()
        Me.Panel3 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline2 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.TextBox5 = New GALVITRO2.TextBoxNC()
        Me.Label6 = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.TextBox2 = New GALVITRO2.TextBoxNC()
        Me.TextBox3 = New GALVITRO2.TextBoxNC()
        Me.Label3 = New GALVITRO2.LabelNC()
        Me.Panel4 = New GALVITRO2.PanelNC()
        Me.BlueBorder2 = New GALVITRO2.PanelBlueBorder()
        Me.Panel5 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline3 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label4 = New GALVITRO2.LabelNC()
        Me.ReportTab = New System.Windows.Forms.TabPage()
        Me.BlueBorder3 = New GALVITRO2.PanelBlueBorder()
        Me.Panel6 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline4 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label7 = New GALVITRO2.LabelNC()
        Me.TextBox6 = New GALVITRO2.TextBoxNC()
        Me.Label13 = New GALVITRO2.LabelNC()
        Me.Label8 = New GALVITRO2.LabelNC()
        Me.TextBox7 = New GALVITRO2.TextBoxNC()
        Me.Panel7 = New GALVITRO2.PanelNC()
        Me.BlueBorder4 = New GALVITRO2.PanelBlueBorder()
        Me.Panel8 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline5 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.TextBox8 = New GALVITRO2.TextBoxNC()
        Me.Label9 = New GALVITRO2.LabelNC()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.TextBox9 = New GALVITRO2.TextBoxNC()
        Me.TextBox10 = New GALVITRO2.TextBoxNC()
        Me.Label11 = New GALVITRO2.LabelNC()
        Me.Panel9 = New GALVITRO2.PanelNC()
        Me.BlueBorder5 = New GALVITRO2.PanelBlueBorder()
        Me.Panel10 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline6 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label12 = New GALVITRO2.LabelNC()
        Me.RadioButton1 = New GALVITRO2.RadioButtonNC()
        Me.RadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BlueBorder6 = New GALVITRO2.PanelBlueBorder()
        Me.Panel13 = New GALVITRO2.PanelNC()
        Me.HeadingUnderline7 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.FirstTextBox = New GALVITRO2.TextBoxNC()
        Me.SecondLabel = New GALVITRO2.LabelNC()
        Me.SecondTextBox = New GALVITRO2.TextBoxNC()
        Me.FirstPanel = New GALVITRO2.PanelNC()
        Me.FirstBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondPanel = New GALVITRO2.PanelNC()
        Me.SecondHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ThirdLabel = New GALVITRO2.LabelNC()
        Me.ThirdTextBox = New GALVITRO2.TextBoxNC()
        Me.FourthTextBox = New GALVITRO2.TextBoxNC()
        Me.FourthLabel = New GALVITRO2.LabelNC()
        Me.ThirdPanel = New GALVITRO2.PanelNC()
        Me.ThirdBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FourthPanel = New GALVITRO2.PanelNC()
        Me.ThirdHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.FifthLabel = New GALVITRO2.LabelNC()
        Me.BottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.Panel12 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.Button1 = New GALVITRO2.ButtonOrange()
        Me.ActionButton = New GALVITRO2.ButtonNC()
        Me.Panel11 = New GALVITRO2.PanelNC()
        Me.Button2 = New GALVITRO2.ButtonOrange()
        Me.ToolTip1 = New GALVITRO2.ToolTipNC()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.TopBorderPanel.SuspendLayout()
        Me.LeftContentPanel.SuspendLayout()
        Me.RightContentPanel.SuspendLayout()
        Me.SettingsTabs.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.ListBorderPanel.SuspendLayout()
        Me.ListInnerPanelOne.SuspendLayout()
        Me.ListHeadingUnderline.SuspendLayout()
        Me.ListBorderPanelTwo.SuspendLayout()
        Me.ListInnerPanelTwo.SuspendLayout()
        Me.GeneralHeadingUnderline.SuspendLayout()
        Me.GeneralPanelTwo.SuspendLayout()
        Me.GeneralBorderPanel.SuspendLayout()
        CType(Me.SpreadGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        CType(Me.ActiveSheetView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GeneralPanelOne.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.TitleBorderPanel.SuspendLayout()
        Me.TitleInnerPanel.SuspendLayout()
        Me.TitleHeadingUnderline.SuspendLayout()
        Me.PreviewTab.SuspendLayout()
        Me.PreviewBorderPanel.SuspendLayout()
        Me.PreviewInnerPanel.SuspendLayout()
        Me.PreviewHeadingUnderline.SuspendLayout()
        Me.FooterBorderPanel.SuspendLayout()
        Me.FooterInnerPanel.SuspendLayout()
        Me.FooterHeadingUnderline.SuspendLayout()
        Me.FooterBorderPanelTwo.SuspendLayout()
        Me.FooterPanelTwo.SuspendLayout()
        Me.FooterHeadingUnderlineTwo.SuspendLayout()
        Me.ListTab.SuspendLayout()
        Me.Cell06Border.SuspendLayout()
        Me.Cell07Panel.SuspendLayout()
        Me.Cell08Heading.SuspendLayout()
        Me.Cell12Border.SuspendLayout()
        Me.Cell13Panel.SuspendLayout()
        Me.Cell14Heading.SuspendLayout()
        Me.Cell20Border.SuspendLayout()
        Me.Cell21Panel.SuspendLayout()
        Me.Cell22Heading.SuspendLayout()
        Me.OptionsTab.SuspendLayout()
        Me.Cell25Border.SuspendLayout()
        Me.Cell26Panel.SuspendLayout()
        Me.Cell44Heading.SuspendLayout()
        Me.Cell28Border.SuspendLayout()
        Me.Cell29Panel.SuspendLayout()
        Me.Cell30Heading.SuspendLayout()
        Me.Cell36Border.SuspendLayout()
        Me.Cell37Panel.SuspendLayout()
        Me.Cell38Heading.SuspendLayout()
        Me.DetailsTab.SuspendLayout()
        Me.Cell47Border.SuspendLayout()
        Me.Cell48Panel.SuspendLayout()
        Me.Cell49Heading.SuspendLayout()
        Me.Cell53Border.SuspendLayout()
        Me.Cell54Panel.SuspendLayout()
        Me.Cell55Heading.SuspendLayout()
        Me.Cell61Border.SuspendLayout()
        Me.Cell62Panel.SuspendLayout()
        Me.Cell63Heading.SuspendLayout()
        Me.HistoryTab.SuspendLayout()
        Me.Cell65Border.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.HeadingUnderline1.SuspendLayout()
        Me.BlueBorder1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.HeadingUnderline2.SuspendLayout()
        Me.BlueBorder2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.HeadingUnderline3.SuspendLayout()
        Me.ReportTab.SuspendLayout()
        Me.BlueBorder3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.HeadingUnderline4.SuspendLayout()
        Me.BlueBorder4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.HeadingUnderline5.SuspendLayout()
        Me.BlueBorder5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.HeadingUnderline6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.BlueBorder6.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.HeadingUnderline7.SuspendLayout()
        Me.FirstBorderPanel.SuspendLayout()
        Me.SecondPanel.SuspendLayout()
        Me.SecondHeadingPanel.SuspendLayout()
        Me.ThirdBorderPanel.SuspendLayout()
        Me.FourthPanel.SuspendLayout()
        Me.ThirdHeadingPanel.SuspendLayout()
        Me.BottomBorderPanel.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitter)
        Me.FormBackPanel.Controls.Add(Me.ContentPanel)
        Me.FormBackPanel.Controls.Add(Me.Panel11)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = StringTable.Lookup(2372181)
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.FormBackPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(75), ConstantTable2.ConstantHashValue(3182))
        Me.FormBackPanel.TabIndex = 0
        '
        'MainSplitter
        '
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(30))
        Me.MainSplitter.Name = StringTable.Lookup(2372164)
        Me.MainSplitter.Panel1.AutoScroll = True
        Me.MainSplitter.Panel1.Controls.Add(Me.TopBorderPanel)
        Me.MainSplitter.Panel1MinSize = 0
        Me.MainSplitter.Panel2.Controls.Add(Me.BottomBorderPanel)
        Me.MainSplitter.Panel2MinSize = 0
        Me.MainSplitter.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(133), ConstantTable2.ConstantHashValue(3447))
        Me.MainSplitter.SplitterDistance = ConstantTable2.ConstantHashValue(63)
        Me.MainSplitter.SplitterWidth = 5
        Me.MainSplitter.TabIndex = 0
        '
        'TopBorderPanel
        '
        Me.TopBorderPanel.Controls.Add(Me.LeftContentPanel)
        Me.TopBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopBorderPanel.Name = StringTable.Lookup(2372242)
        Me.TopBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TopBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(63), ConstantTable2.ConstantHashValue(3447))
        Me.TopBorderPanel.TabIndex = 1
        '
        'LeftContentPanel
        '
        Me.LeftContentPanel.AutoScroll = True
        Me.LeftContentPanel.BackColor = System.Drawing.Color.White
        Me.LeftContentPanel.Controls.Add(Me.RightContentPanel)
        Me.LeftContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.LeftContentPanel.Name = StringTable.Lookup(2372322)
        Me.LeftContentPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1366), ConstantTable2.ConstantHashValue(3445))
        Me.LeftContentPanel.TabIndex = 1
        '
        'RightContentPanel
        '
        Me.RightContentPanel.AutoScroll = True
        Me.RightContentPanel.Controls.Add(Me.SettingsTabs)
        Me.RightContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightContentPanel.Name = StringTable.Lookup(2372315)
        Me.RightContentPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.RightContentPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1366), ConstantTable2.ConstantHashValue(3445))
        Me.RightContentPanel.TabIndex = 0
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.PreviewTab)
        Me.SettingsTabs.Controls.Add(Me.ListTab)
        Me.SettingsTabs.Controls.Add(Me.OptionsTab)
        Me.SettingsTabs.Controls.Add(Me.DetailsTab)
        Me.SettingsTabs.Controls.Add(Me.HistoryTab)
        Me.SettingsTabs.Controls.Add(Me.ReportTab)
        Me.SettingsTabs.Controls.Add(Me.TabPage1)
        Me.SettingsTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SettingsTabs.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.SettingsTabs.Margin = New System.Windows.Forms.Padding(5)
        Me.SettingsTabs.Multiline = True
        Me.SettingsTabs.Name = StringTable.Lookup(2372303)
        Me.SettingsTabs.Padding = New System.Drawing.Point(8, 3)
        Me.SettingsTabs.SelectedIndex = 0
        Me.SettingsTabs.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1516), ConstantTable2.ConstantHashValue(2708))
        Me.SettingsTabs.TabIndex = 0
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.ListBorderPanel)
        Me.GeneralTab.Controls.Add(Me.ListFooterPanel)
        Me.GeneralTab.Controls.Add(Me.ListBorderPanelTwo)
        Me.GeneralTab.Controls.Add(Me.RadioPanel)
        Me.GeneralTab.Controls.Add(Me.TitleBorderPanel)
        Me.GeneralTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.GeneralTab.Name = StringTable.Lookup(2372406)
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(5)
        Me.GeneralTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.GeneralTab.TabIndex = 1
        Me.GeneralTab.Text = StringTable.Lookup(2372368)
        Me.GeneralTab.UseVisualStyleBackColor = True
        '
        'ListBorderPanel
        '
        Me.ListBorderPanel.Controls.Add(Me.ListInnerPanelOne)
        Me.ListBorderPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(631))
        Me.ListBorderPanel.Name = StringTable.Lookup(2365574)
        Me.ListBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ListBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(2041))
        Me.ListBorderPanel.TabIndex = 3
        '
        'ListInnerPanelOne
        '
        Me.ListInnerPanelOne.BackColor = System.Drawing.Color.White
        Me.ListInnerPanelOne.Controls.Add(Me.ListHeadingUnderline)
        Me.ListInnerPanelOne.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListInnerPanelOne.Location = New System.Drawing.Point(1, 1)
        Me.ListInnerPanelOne.Name = StringTable.Lookup(2422247)
        Me.ListInnerPanelOne.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.ListInnerPanelOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(1538))
        Me.ListInnerPanelOne.TabIndex = 0
        '
        'ListHeadingUnderline
        '
        Me.ListHeadingUnderline.Controls.Add(Me.Label14)
        Me.ListHeadingUnderline.Controls.Add(Me.TextBox11)
        Me.ListHeadingUnderline.Controls.Add(Me.TitleLabel)
        Me.ListHeadingUnderline.Controls.Add(Me.DescriptionLabel)
        Me.ListHeadingUnderline.Controls.Add(Me.NameTextBox)
        Me.ListHeadingUnderline.Controls.Add(Me.NameLabel)
        Me.ListHeadingUnderline.Controls.Add(Me.TitleTextBox)
        Me.ListHeadingUnderline.Controls.Add(Me.DescriptionTextBox)
        Me.ListHeadingUnderline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListHeadingUnderline.LabelText = StringTable.Lookup(2394964)
        Me.ListHeadingUnderline.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.ListHeadingUnderline.Name = StringTable.Lookup(2422222)
        Me.ListHeadingUnderline.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1539))
        Me.ListHeadingUnderline.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(614))
        Me.Label14.Name = StringTable.Lookup(2422274)
        Me.Label14.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(105), ConstantTable2.ConstantHashValue(26))
        Me.Label14.TabIndex = ConstantTable2.ConstantHashValue(65)
        Me.Label14.Text = StringTable.Lookup(2422387)
        '
        'TextBox11
        '
        Me.TextBox11.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox11.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(2402))
        Me.TextBox11.Name = StringTable.Lookup(2411362)
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox11.TabIndex = ConstantTable2.ConstantHashValue(41)
        Me.TextBox11.TabStop = False
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(37))
        Me.TitleLabel.Name = StringTable.Lookup(2411342)
        Me.TitleLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(26))
        Me.TitleLabel.TabIndex = ConstantTable2.ConstantHashValue(64)
        Me.TitleLabel.Text = StringTable.Lookup(2393104)
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.DescriptionLabel.Name = StringTable.Lookup(2411516)
        Me.DescriptionLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(26))
        Me.DescriptionLabel.TabIndex = 1
        Me.DescriptionLabel.Text = StringTable.Lookup(2411473)
        '
        'NameTextBox
        '
        Me.NameTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.NameTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.NameTextBox.Name = StringTable.Lookup(2411462)
        Me.NameTextBox.ReadOnly = True
        Me.NameTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.NameTextBox.TabIndex = 4
        Me.NameTextBox.TabStop = False
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.NameLabel.Name = StringTable.Lookup(2409516)
        Me.NameLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(118), ConstantTable2.ConstantHashValue(26))
        Me.NameLabel.TabIndex = 3
        Me.NameLabel.Text = StringTable.Lookup(2409502)
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(59))
        Me.TitleTextBox.Name = StringTable.Lookup(2409492)
        Me.TitleTextBox.ReadOnly = True
        Me.TitleTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TitleTextBox.TabIndex = ConstantTable2.ConstantHashValue(121)
        Me.TitleTextBox.TabStop = False
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescriptionTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.DescriptionTextBox.Name = StringTable.Lookup(2409476)
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.DescriptionTextBox.TabIndex = 2
        Me.DescriptionTextBox.TabStop = False
        '
        'ListFooterPanel
        '
        Me.ListFooterPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListFooterPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(631))
        Me.ListFooterPanel.Name = StringTable.Lookup(2409539)
        Me.ListFooterPanel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(2041))
        Me.ListFooterPanel.TabIndex = 6
        '
        'ListBorderPanelTwo
        '
        Me.ListBorderPanelTwo.Controls.Add(Me.ListInnerPanelTwo)
        Me.ListBorderPanelTwo.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListBorderPanelTwo.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(631))
        Me.ListBorderPanelTwo.Name = StringTable.Lookup(2389098)
        Me.ListBorderPanelTwo.Padding = New System.Windows.Forms.Padding(1)
        Me.ListBorderPanelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(2041))
        Me.ListBorderPanelTwo.TabIndex = 2
        '
        'ListInnerPanelTwo
        '
        Me.ListInnerPanelTwo.BackColor = System.Drawing.Color.White
        Me.ListInnerPanelTwo.Controls.Add(Me.GeneralHeadingUnderline)
        Me.ListInnerPanelTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListInnerPanelTwo.Location = New System.Drawing.Point(1, 1)
        Me.ListInnerPanelTwo.Name = StringTable.Lookup(2389669)
        Me.ListInnerPanelTwo.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.ListInnerPanelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(1538))
        Me.ListInnerPanelTwo.TabIndex = 0
        '
        'GeneralHeadingUnderline
        '
        Me.GeneralHeadingUnderline.Controls.Add(Me.GeneralPanelTwo)
        Me.GeneralHeadingUnderline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeneralHeadingUnderline.LabelText = StringTable.Lookup(2359102)
        Me.GeneralHeadingUnderline.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.GeneralHeadingUnderline.Name = StringTable.Lookup(2389627)
        Me.GeneralHeadingUnderline.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.GeneralHeadingUnderline.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(1539))
        Me.GeneralHeadingUnderline.TabIndex = 1
        '
        'GeneralPanelTwo
        '
        Me.GeneralPanelTwo.Controls.Add(Me.GeneralBorderPanel)
        Me.GeneralPanelTwo.Controls.Add(Me.GeneralPanelOne)
        Me.GeneralPanelTwo.Controls.Add(Me.ListPanel)
        Me.GeneralPanelTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeneralPanelTwo.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(102))
        Me.GeneralPanelTwo.Name = StringTable.Lookup(2389290)
        Me.GeneralPanelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3247), ConstantTable2.ConstantHashValue(748))
        Me.GeneralPanelTwo.TabIndex = 2
        '
        'GeneralBorderPanel
        '
        Me.GeneralBorderPanel.Controls.Add(Me.SpreadGrid)
        Me.GeneralBorderPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(64))
        Me.GeneralBorderPanel.Name = StringTable.Lookup(2389157)
        Me.GeneralBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.GeneralBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3247), ConstantTable2.ConstantHashValue(1946))
        Me.GeneralBorderPanel.TabIndex = 1
        '
        'SpreadGrid
        '
        Me.SpreadGrid.AccessibleDescription = StringTable.Lookup(2389133)
        Me.SpreadGrid.AllowUserZoom = False
        Me.SpreadGrid.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(336), ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(245))
        Me.SpreadGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SpreadGrid.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.SpreadGrid.ContextMenuStrip = Me.ContextMenu
        Me.SpreadGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpreadGrid.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.SpreadGrid.ScrollBarShowMax = False
        Me.SpreadGrid.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ActiveSheetView})
        Me.SpreadGrid.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SpreadGrid.Location = New System.Drawing.Point(1, 1)
        Me.SpreadGrid.MessageBoxCaption = StringTable.Lookup(2389753)
        Me.SpreadGrid.Name = StringTable.Lookup(2389739)
        Me.SpreadGrid.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(159))
        Me.SpreadGrid.TabIndex = 1
        Me.SpreadGrid.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenu
        '
        Me.ContextMenu.Font = New System.Drawing.Font(StringTable.Lookup(2389892), ConstantTable2.ConstantSingleValue(23))
        Me.ContextMenu.ImageScalingSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(65))
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemOne, Me.MenuItemTwo, Me.MenuSeparatorOne, Me.MenuItemThree, Me.MenuItemFour, Me.MenuItemFive, Me.MenuSeparatorTwo, Me.MenuItemSix, Me.MenuItemSeven})
        Me.ContextMenu.Name = StringTable.Lookup(2389918)
        Me.ContextMenu.ShowImageMargin = False
        Me.ContextMenu.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(336), ConstantTable2.ConstantHashValue(218))
        '
        'MenuItemOne
        '
        Me.MenuItemOne.Name = StringTable.Lookup(2389942)
        Me.MenuItemOne.ShortcutKeys = CType(ConstantTable2.ConstantHashValue(4452), System.Windows.Forms.Keys)
        Me.MenuItemOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemOne.Text = StringTable.Lookup(2389073)
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Name = StringTable.Lookup(2389174)
        Me.MenuItemTwo.ShortcutKeys = CType(ConstantTable2.ConstantHashValue(4453), System.Windows.Forms.Keys)
        Me.MenuItemTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemTwo.Text = StringTable.Lookup(2389611)
        '
        'MenuSeparatorOne
        '
        Me.MenuSeparatorOne.Name = StringTable.Lookup(2389601)
        Me.MenuSeparatorOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(329), ConstantTable2.ConstantHashValue(8))
        '
        'MenuItemThree
        '
        Me.MenuItemThree.Name = StringTable.Lookup(2389695)
        Me.MenuItemThree.ShortcutKeys = CType(ConstantTable2.ConstantHashValue(4454), System.Windows.Forms.Keys)
        Me.MenuItemThree.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemThree.Text = StringTable.Lookup(2389733)
        '
        'MenuItemFour
        '
        Me.MenuItemFour.Name = StringTable.Lookup(2389722)
        Me.MenuItemFour.ShortcutKeys = CType(ConstantTable2.ConstantHashValue(4455), System.Windows.Forms.Keys)
        Me.MenuItemFour.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemFour.Text = StringTable.Lookup(2389357)
        '
        'MenuItemFive
        '
        Me.MenuItemFive.Name = StringTable.Lookup(2389533)
        Me.MenuItemFive.ShortcutKeys = CType(ConstantTable2.ConstantHashValue(4456), System.Windows.Forms.Keys)
        Me.MenuItemFive.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemFive.Text = StringTable.Lookup(2329433)
        '
        'MenuSeparatorTwo
        '
        Me.MenuSeparatorTwo.Name = StringTable.Lookup(2329532)
        Me.MenuSeparatorTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(329), ConstantTable2.ConstantHashValue(8))
        '
        'MenuItemSix
        '
        Me.MenuItemSix.Name = StringTable.Lookup(2329478)
        Me.MenuItemSix.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemSix.Text = StringTable.Lookup(2327591)
        '
        'MenuItemSeven
        '
        Me.MenuItemSeven.Name = StringTable.Lookup(2327582)
        Me.MenuItemSeven.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(120))
        Me.MenuItemSeven.Text = StringTable.Lookup(2327555)
        '
        'ActiveSheetView
        '
        Me.ActiveSheetView.Reset()
        Me.ActiveSheetView.SheetName = StringTable.Lookup(2327670)
        Me.ActiveSheetView.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ActiveSheetView.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.ColumnFooter.DefaultStyle.Locked = False
        Me.ActiveSheetView.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.ColumnFooterSheetCornerStyle.Locked = False
        Me.ActiveSheetView.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.ActiveSheetView.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.ColumnHeader.DefaultStyle.Locked = False
        Me.ActiveSheetView.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.DefaultStyle.Locked = False
        Me.ActiveSheetView.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.FilterBar.DefaultStyle.Locked = False
        Me.ActiveSheetView.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.FilterBarHeaderStyle.Locked = False
        Me.ActiveSheetView.GrayAreaBackColor = System.Drawing.Color.Gray
        Me.ActiveSheetView.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.RowHeader.DefaultStyle.Locked = False
        Me.ActiveSheetView.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.ActiveSheetView.SheetCornerStyle.Locked = False
        Me.ActiveSheetView.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ActiveSheetView.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GeneralPanelOne
        '
        Me.GeneralPanelOne.Controls.Add(Me.SaveButton)
        Me.GeneralPanelOne.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GeneralPanelOne.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(272))
        Me.GeneralPanelOne.Name = StringTable.Lookup(2327661)
        Me.GeneralPanelOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3247), ConstantTable2.ConstantHashValue(112))
        Me.GeneralPanelOne.TabIndex = 2
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(525), 2)
        Me.SaveButton.Name = StringTable.Lookup(2327642)
        Me.SaveButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Tag = StringTable.Lookup(2327629)
        Me.SaveButton.Text = StringTable.Lookup(2327617)
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.ListLabel)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListPanel.Location = New System.Drawing.Point(0, 0)
        Me.ListPanel.Name = StringTable.Lookup(2327742)
        Me.ListPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3247), ConstantTable2.ConstantHashValue(64))
        Me.ListPanel.TabIndex = 4
        '
        'ListLabel
        '
        Me.ListLabel.AutoSize = True
        Me.ListLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(161), 0)
        Me.ListLabel.Name = StringTable.Lookup(2327735)
        Me.ListLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(633), ConstantTable2.ConstantHashValue(26))
        Me.ListLabel.TabIndex = 0
        Me.ListLabel.Text = StringTable.Lookup(2327712)
        '
        'RadioPanel
        '
        Me.RadioPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(499))
        Me.RadioPanel.Name = StringTable.Lookup(2327680)
        Me.RadioPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.RadioPanel.TabIndex = 9
        '
        'TitleBorderPanel
        '
        Me.TitleBorderPanel.Controls.Add(Me.TitleInnerPanel)
        Me.TitleBorderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TitleBorderPanel.Location = New System.Drawing.Point(5, 5)
        Me.TitleBorderPanel.Name = StringTable.Lookup(2327781)
        Me.TitleBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TitleBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(76))
        Me.TitleBorderPanel.TabIndex = 1
        '
        'TitleInnerPanel
        '
        Me.TitleInnerPanel.BackColor = System.Drawing.Color.White
        Me.TitleInnerPanel.Controls.Add(Me.TitleHeadingUnderline)
        Me.TitleInnerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleInnerPanel.Location = New System.Drawing.Point(1, 1)
        Me.TitleInnerPanel.Name = StringTable.Lookup(2401052)
        Me.TitleInnerPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.TitleInnerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(44))
        Me.TitleInnerPanel.TabIndex = 0
        '
        'TitleHeadingUnderline
        '
        Me.TitleHeadingUnderline.Controls.Add(Me.FirstRadioButton)
        Me.TitleHeadingUnderline.Controls.Add(Me.SecondRadioButton)
        Me.TitleHeadingUnderline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleHeadingUnderline.LabelText = StringTable.Lookup(2390865)
        Me.TitleHeadingUnderline.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.TitleHeadingUnderline.Name = StringTable.Lookup(2401025)
        Me.TitleHeadingUnderline.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.TitleHeadingUnderline.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(1358))
        Me.TitleHeadingUnderline.TabIndex = 1
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.AutoSize = True
        Me.FirstRadioButton.Location = New System.Drawing.Point(9, ConstantTable2.ConstantHashValue(458))
        Me.FirstRadioButton.Name = StringTable.Lookup(2401210)
        Me.FirstRadioButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(539), ConstantTable2.ConstantHashValue(65))
        Me.FirstRadioButton.TabIndex = 1
        Me.FirstRadioButton.TabStop = True
        Me.FirstRadioButton.Tag = StringTable.Lookup(2404657)
        Me.FirstRadioButton.Text = StringTable.Lookup(2404661)
        Me.FirstRadioButton.UseVisualStyleBackColor = True
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.AutoSize = True
        Me.SecondRadioButton.Location = New System.Drawing.Point(9, ConstantTable2.ConstantHashValue(5))
        Me.SecondRadioButton.Name = StringTable.Lookup(2404851)
        Me.SecondRadioButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(144), ConstantTable2.ConstantHashValue(65))
        Me.SecondRadioButton.TabIndex = 2
        Me.SecondRadioButton.TabStop = True
        Me.SecondRadioButton.Tag = StringTable.Lookup(2404835)
        Me.SecondRadioButton.Text = StringTable.Lookup(2404800)
        Me.SecondRadioButton.UseVisualStyleBackColor = True
        '
        'PreviewTab
        '
        Me.PreviewTab.Controls.Add(Me.PreviewBorderPanel)
        Me.PreviewTab.Controls.Add(Me.PreviewFooterPanel)
        Me.PreviewTab.Controls.Add(Me.FooterBorderPanel)
        Me.PreviewTab.Controls.Add(Me.FooterPanelOne)
        Me.PreviewTab.Controls.Add(Me.FooterBorderPanelTwo)
        Me.PreviewTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.PreviewTab.Name = StringTable.Lookup(2404939)
        Me.PreviewTab.Padding = New System.Windows.Forms.Padding(5)
        Me.PreviewTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.PreviewTab.TabIndex = 2
        Me.PreviewTab.Text = StringTable.Lookup(2395137)
        Me.PreviewTab.UseVisualStyleBackColor = True
        '
        'PreviewBorderPanel
        '
        Me.PreviewBorderPanel.Controls.Add(Me.PreviewInnerPanel)
        Me.PreviewBorderPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(340))
        Me.PreviewBorderPanel.Name = StringTable.Lookup(2394451)
        Me.PreviewBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.PreviewBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(225))
        Me.PreviewBorderPanel.TabIndex = 3
        '
        'PreviewInnerPanel
        '
        Me.PreviewInnerPanel.BackColor = System.Drawing.Color.White
        Me.PreviewInnerPanel.Controls.Add(Me.PreviewHeadingUnderline)
        Me.PreviewInnerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewInnerPanel.Location = New System.Drawing.Point(1, 1)
        Me.PreviewInnerPanel.Name = StringTable.Lookup(2394985)
        Me.PreviewInnerPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.PreviewInnerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(2033))
        Me.PreviewInnerPanel.TabIndex = 0
        '
        'PreviewHeadingUnderline
        '
        Me.PreviewHeadingUnderline.Controls.Add(Me.PreviewLabel)
        Me.PreviewHeadingUnderline.Controls.Add(Me.PreviewTextBox)
        Me.PreviewHeadingUnderline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewHeadingUnderline.LabelText = StringTable.Lookup(2394964)
        Me.PreviewHeadingUnderline.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.PreviewHeadingUnderline.Name = StringTable.Lookup(2394955)
        Me.PreviewHeadingUnderline.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1531))
        Me.PreviewHeadingUnderline.TabIndex = 0
        '
        'PreviewLabel
        '
        Me.PreviewLabel.AutoSize = True
        Me.PreviewLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.PreviewLabel.Name = StringTable.Lookup(2395008)
        Me.PreviewLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(26))
        Me.PreviewLabel.TabIndex = 1
        Me.PreviewLabel.Text = StringTable.Lookup(2393104)
        '
        'PreviewTextBox
        '
        Me.PreviewTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.PreviewTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.PreviewTextBox.Name = StringTable.Lookup(2390001)
        Me.PreviewTextBox.ReadOnly = True
        Me.PreviewTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.PreviewTextBox.TabIndex = 2
        Me.PreviewTextBox.TabStop = False
        '
        'PreviewFooterPanel
        '
        Me.PreviewFooterPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.PreviewFooterPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(340))
        Me.PreviewFooterPanel.Name = StringTable.Lookup(2388338)
        Me.PreviewFooterPanel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(225))
        Me.PreviewFooterPanel.TabIndex = ConstantTable2.ConstantHashValue(31)
        '
        'FooterBorderPanel
        '
        Me.FooterBorderPanel.Controls.Add(Me.FooterInnerPanel)
        Me.FooterBorderPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.FooterBorderPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(340))
        Me.FooterBorderPanel.Name = StringTable.Lookup(2388310)
        Me.FooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(225))
        Me.FooterBorderPanel.TabIndex = 2
        '
        'FooterInnerPanel
        '
        Me.FooterInnerPanel.BackColor = System.Drawing.Color.White
        Me.FooterInnerPanel.Controls.Add(Me.FooterHeadingUnderline)
        Me.FooterInnerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterInnerPanel.Location = New System.Drawing.Point(1, 1)
        Me.FooterInnerPanel.Name = StringTable.Lookup(2388295)
        Me.FooterInnerPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.FooterInnerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(2033))
        Me.FooterInnerPanel.TabIndex = 0
        '
        'FooterHeadingUnderline
        '
        Me.FooterHeadingUnderline.Controls.Add(Me.Cell04Label)
        Me.FooterHeadingUnderline.Controls.Add(Me.Cell03Input)
        Me.FooterHeadingUnderline.Controls.Add(Me.Cell05Input)
        Me.FooterHeadingUnderline.Controls.Add(Me.Cell01Label)
        Me.FooterHeadingUnderline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterHeadingUnderline.LabelText = StringTable.Lookup(2359102)
        Me.FooterHeadingUnderline.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.FooterHeadingUnderline.Name = StringTable.Lookup(2388782)
        Me.FooterHeadingUnderline.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.FooterHeadingUnderline.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(1531))
        Me.FooterHeadingUnderline.TabIndex = 1
        '
        'Cell04Label
        '
        Me.Cell04Label.AutoSize = True
        Me.Cell04Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell04Label.Name = StringTable.Lookup(2378800)
        Me.Cell04Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(26))
        Me.Cell04Label.TabIndex = 1
        Me.Cell04Label.Text = StringTable.Lookup(2379458)
        '
        'Cell03Input
        '
        Me.Cell03Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.Cell03Input.Name = StringTable.Lookup(2382115)
        Me.Cell03Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell03Input.TabIndex = 4
        Me.Cell03Input.Tag = StringTable.Lookup(2402137)
        '
        'Cell05Input
        '
        Me.Cell05Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell05Input.Name = StringTable.Lookup(2402141)
        Me.Cell05Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell05Input.TabIndex = 2
        Me.Cell05Input.Tag = StringTable.Lookup(2400771)
        '
        'Cell01Label
        '
        Me.Cell01Label.AutoSize = True
        Me.Cell01Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Cell01Label.Name = StringTable.Lookup(2400775)
        Me.Cell01Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(26))
        Me.Cell01Label.TabIndex = 3
        Me.Cell01Label.Text = StringTable.Lookup(2400880)
        '
        'FooterPanelOne
        '
        Me.FooterPanelOne.Dock = System.Windows.Forms.DockStyle.Top
        Me.FooterPanelOne.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(821))
        Me.FooterPanelOne.Name = StringTable.Lookup(2400905)
        Me.FooterPanelOne.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.FooterPanelOne.TabIndex = ConstantTable2.ConstantHashValue(18)
        '
        'FooterBorderPanelTwo
        '
        Me.FooterBorderPanelTwo.Controls.Add(Me.FooterPanelTwo)
        Me.FooterBorderPanelTwo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FooterBorderPanelTwo.Location = New System.Drawing.Point(5, 5)
        Me.FooterBorderPanelTwo.Name = StringTable.Lookup(2400899)
        Me.FooterBorderPanelTwo.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(1194))
        Me.FooterBorderPanelTwo.TabIndex = 1
        '
        'FooterPanelTwo
        '
        Me.FooterPanelTwo.BackColor = System.Drawing.Color.White
        Me.FooterPanelTwo.Controls.Add(Me.FooterHeadingUnderlineTwo)
        Me.FooterPanelTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanelTwo.Location = New System.Drawing.Point(1, 1)
        Me.FooterPanelTwo.Name = StringTable.Lookup(2401058)
        Me.FooterPanelTwo.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.FooterPanelTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(141))
        Me.FooterPanelTwo.TabIndex = 0
        '
        'FooterHeadingUnderlineTwo
        '
        Me.FooterHeadingUnderlineTwo.Controls.Add(Me.Cell02Label)
        Me.FooterHeadingUnderlineTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterHeadingUnderlineTwo.LabelText = StringTable.Lookup(2390865)
        Me.FooterHeadingUnderlineTwo.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.FooterHeadingUnderlineTwo.Name = StringTable.Lookup(2409627)
        Me.FooterHeadingUnderlineTwo.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.FooterHeadingUnderlineTwo.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(206))
        Me.FooterHeadingUnderlineTwo.TabIndex = 1
        '
        'Cell02Label
        '
        Me.Cell02Label.AutoSize = True
        Me.Cell02Label.Location = New System.Drawing.Point(8, ConstantTable2.ConstantHashValue(102))
        Me.Cell02Label.Name = StringTable.Lookup(2412943)
        Me.Cell02Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(26))
        Me.Cell02Label.TabIndex = 2
        Me.Cell02Label.Text = StringTable.Lookup(2413111)
        '
        'ListTab
        '
        Me.ListTab.Controls.Add(Me.Cell06Border)
        Me.ListTab.Controls.Add(Me.Cell11Panel)
        Me.ListTab.Controls.Add(Me.Cell12Border)
        Me.ListTab.Controls.Add(Me.Cell19Panel)
        Me.ListTab.Controls.Add(Me.Cell20Border)
        Me.ListTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.ListTab.Name = StringTable.Lookup(2413173)
        Me.ListTab.Padding = New System.Windows.Forms.Padding(5)
        Me.ListTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.ListTab.TabIndex = 3
        Me.ListTab.Text = StringTable.Lookup(2413238)
        Me.ListTab.UseVisualStyleBackColor = True
        '
        'Cell06Border
        '
        Me.Cell06Border.Controls.Add(Me.Cell07Panel)
        Me.Cell06Border.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(631))
        Me.Cell06Border.Name = StringTable.Lookup(2438817)
        Me.Cell06Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell06Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(2041))
        Me.Cell06Border.TabIndex = 3
        '
        'Cell07Panel
        '
        Me.Cell07Panel.BackColor = System.Drawing.Color.White
        Me.Cell07Panel.Controls.Add(Me.Cell08Heading)
        Me.Cell07Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell07Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell07Panel.Name = StringTable.Lookup(2425699)
        Me.Cell07Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell07Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(1538))
        Me.Cell07Panel.TabIndex = 0
        '
        'Cell08Heading
        '
        Me.Cell08Heading.Controls.Add(Me.Cell09Label)
        Me.Cell08Heading.Controls.Add(Me.Cell10Input)
        Me.Cell08Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell08Heading.LabelText = StringTable.Lookup(2394964)
        Me.Cell08Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell08Heading.Name = StringTable.Lookup(2425764)
        Me.Cell08Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1539))
        Me.Cell08Heading.TabIndex = 1
        '
        'Cell09Label
        '
        Me.Cell09Label.AutoSize = True
        Me.Cell09Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell09Label.Name = StringTable.Lookup(2432125)
        Me.Cell09Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(26))
        Me.Cell09Label.TabIndex = 1
        Me.Cell09Label.Text = StringTable.Lookup(2393104)
        '
        'Cell10Input
        '
        Me.Cell10Input.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cell10Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell10Input.Name = StringTable.Lookup(2432074)
        Me.Cell10Input.ReadOnly = True
        Me.Cell10Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell10Input.TabIndex = 2
        Me.Cell10Input.TabStop = False
        '
        'Cell11Panel
        '
        Me.Cell11Panel.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cell11Panel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(631))
        Me.Cell11Panel.Name = StringTable.Lookup(2432181)
        Me.Cell11Panel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(2041))
        Me.Cell11Panel.TabIndex = ConstantTable2.ConstantHashValue(31)
        '
        'Cell12Border
        '
        Me.Cell12Border.Controls.Add(Me.Cell13Panel)
        Me.Cell12Border.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cell12Border.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(631))
        Me.Cell12Border.Name = StringTable.Lookup(2432140)
        Me.Cell12Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell12Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(2041))
        Me.Cell12Border.TabIndex = 2
        '
        'Cell13Panel
        '
        Me.Cell13Panel.BackColor = System.Drawing.Color.White
        Me.Cell13Panel.Controls.Add(Me.Cell14Heading)
        Me.Cell13Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell13Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell13Panel.Name = StringTable.Lookup(2432213)
        Me.Cell13Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell13Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(1538))
        Me.Cell13Panel.TabIndex = 0
        '
        'Cell14Heading
        '
        Me.Cell14Heading.Controls.Add(Me.Cell18Label)
        Me.Cell14Heading.Controls.Add(Me.Cell15Label)
        Me.Cell14Heading.Controls.Add(Me.Cell17Input)
        Me.Cell14Heading.Controls.Add(Me.Cell16Input)
        Me.Cell14Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell14Heading.LabelText = StringTable.Lookup(2359102)
        Me.Cell14Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell14Heading.Name = StringTable.Lookup(2432401)
        Me.Cell14Heading.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.Cell14Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(1539))
        Me.Cell14Heading.TabIndex = 2
        '
        'Cell18Label
        '
        Me.Cell18Label.AutoSize = True
        Me.Cell18Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell18Label.Name = StringTable.Lookup(2432561)
        Me.Cell18Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(26))
        Me.Cell18Label.TabIndex = 1
        Me.Cell18Label.Text = StringTable.Lookup(2432517)
        '
        'Cell15Label
        '
        Me.Cell15Label.AutoSize = True
        Me.Cell15Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Cell15Label.Name = StringTable.Lookup(2432721)
        Me.Cell15Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(26))
        Me.Cell15Label.TabIndex = 3
        Me.Cell15Label.Text = StringTable.Lookup(2432707)
        '
        'Cell17Input
        '
        Me.Cell17Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell17Input.Name = StringTable.Lookup(2432813)
        Me.Cell17Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell17Input.TabIndex = 2
        Me.Cell17Input.Tag = StringTable.Lookup(2432784)
        '
        'Cell16Input
        '
        Me.Cell16Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.Cell16Input.Name = StringTable.Lookup(2432893)
        Me.Cell16Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell16Input.TabIndex = 4
        Me.Cell16Input.Tag = StringTable.Lookup(2432855)
        '
        'Cell19Panel
        '
        Me.Cell19Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cell19Panel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(499))
        Me.Cell19Panel.Name = StringTable.Lookup(2432847)
        Me.Cell19Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.Cell19Panel.TabIndex = ConstantTable2.ConstantHashValue(18)
        '
        'Cell20Border
        '
        Me.Cell20Border.Controls.Add(Me.Cell21Panel)
        Me.Cell20Border.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cell20Border.Location = New System.Drawing.Point(5, 5)
        Me.Cell20Border.Name = StringTable.Lookup(2455973)
        Me.Cell20Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell20Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(76))
        Me.Cell20Border.TabIndex = 1
        '
        'Cell21Panel
        '
        Me.Cell21Panel.BackColor = System.Drawing.Color.White
        Me.Cell21Panel.Controls.Add(Me.Cell22Heading)
        Me.Cell21Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell21Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell21Panel.Name = StringTable.Lookup(2456145)
        Me.Cell21Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell21Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(44))
        Me.Cell21Panel.TabIndex = 0
        '
        'Cell22Heading
        '
        Me.Cell22Heading.Controls.Add(Me.Cell23Option)
        Me.Cell22Heading.Controls.Add(Me.Cell24Option)
        Me.Cell22Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell22Heading.LabelText = StringTable.Lookup(2390865)
        Me.Cell22Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell22Heading.Name = StringTable.Lookup(2456251)
        Me.Cell22Heading.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.Cell22Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(1358))
        Me.Cell22Heading.TabIndex = 1
        '
        'Cell23Option
        '
        Me.Cell23Option.AutoSize = True
        Me.Cell23Option.Location = New System.Drawing.Point(9, ConstantTable2.ConstantHashValue(458))
        Me.Cell23Option.Name = StringTable.Lookup(2456207)
        Me.Cell23Option.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(65))
        Me.Cell23Option.TabIndex = 1
        Me.Cell23Option.TabStop = True
        Me.Cell23Option.Tag = StringTable.Lookup(2456306)
        Me.Cell23Option.Text = StringTable.Lookup(2456294)
        Me.Cell23Option.UseVisualStyleBackColor = True
        '
        'Cell24Option
        '
        Me.Cell24Option.AutoSize = True
        Me.Cell24Option.Location = New System.Drawing.Point(9, ConstantTable2.ConstantHashValue(5))
        Me.Cell24Option.Name = StringTable.Lookup(2456505)
        Me.Cell24Option.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3453), ConstantTable2.ConstantHashValue(65))
        Me.Cell24Option.TabIndex = 2
        Me.Cell24Option.TabStop = True
        Me.Cell24Option.Tag = StringTable.Lookup(2462514)
        Me.Cell24Option.Text = StringTable.Lookup(2462541)
        Me.Cell24Option.UseVisualStyleBackColor = True
        '
        'OptionsTab
        '
        Me.OptionsTab.Controls.Add(Me.Cell25Border)
        Me.OptionsTab.Controls.Add(Me.Cell27Panel)
        Me.OptionsTab.Controls.Add(Me.Cell28Border)
        Me.OptionsTab.Controls.Add(Me.Cell35Panel)
        Me.OptionsTab.Controls.Add(Me.Cell36Border)
        Me.OptionsTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.OptionsTab.Name = StringTable.Lookup(2485394)
        Me.OptionsTab.Padding = New System.Windows.Forms.Padding(5)
        Me.OptionsTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.OptionsTab.TabIndex = 4
        Me.OptionsTab.Text = StringTable.Lookup(2485467)
        Me.OptionsTab.UseVisualStyleBackColor = True
        '
        'Cell25Border
        '
        Me.Cell25Border.Controls.Add(Me.Cell26Panel)
        Me.Cell25Border.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(340))
        Me.Cell25Border.Name = StringTable.Lookup(2485455)
        Me.Cell25Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell25Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(225))
        Me.Cell25Border.TabIndex = 3
        '
        'Cell26Panel
        '
        Me.Cell26Panel.BackColor = System.Drawing.Color.White
        Me.Cell26Panel.Controls.Add(Me.Cell44Heading)
        Me.Cell26Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell26Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell26Panel.Name = StringTable.Lookup(2485539)
        Me.Cell26Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell26Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(2033))
        Me.Cell26Panel.TabIndex = 0
        '
        'Cell44Heading
        '
        Me.Cell44Heading.Controls.Add(Me.Cell45Label)
        Me.Cell44Heading.Controls.Add(Me.Cell46Input)
        Me.Cell44Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell44Heading.LabelText = StringTable.Lookup(2394964)
        Me.Cell44Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell44Heading.Name = StringTable.Lookup(2485673)
        Me.Cell44Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1531))
        Me.Cell44Heading.TabIndex = 0
        '
        'Cell45Label
        '
        Me.Cell45Label.AutoSize = True
        Me.Cell45Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell45Label.Name = StringTable.Lookup(2485805)
        Me.Cell45Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(26))
        Me.Cell45Label.TabIndex = 1
        Me.Cell45Label.Text = StringTable.Lookup(2393104)
        '
        'Cell46Input
        '
        Me.Cell46Input.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cell46Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell46Input.Name = StringTable.Lookup(2483166)
        Me.Cell46Input.ReadOnly = True
        Me.Cell46Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell46Input.TabIndex = 2
        Me.Cell46Input.TabStop = False
        '
        'Cell27Panel
        '
        Me.Cell27Panel.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cell27Panel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(340))
        Me.Cell27Panel.Name = StringTable.Lookup(2489726)
        Me.Cell27Panel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(225))
        Me.Cell27Panel.TabIndex = ConstantTable2.ConstantHashValue(68)
        '
        'Cell28Border
        '
        Me.Cell28Border.Controls.Add(Me.Cell29Panel)
        Me.Cell28Border.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cell28Border.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(340))
        Me.Cell28Border.Name = StringTable.Lookup(2489677)
        Me.Cell28Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell28Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(225))
        Me.Cell28Border.TabIndex = 2
        '
        'Cell29Panel
        '
        Me.Cell29Panel.BackColor = System.Drawing.Color.White
        Me.Cell29Panel.Controls.Add(Me.Cell30Heading)
        Me.Cell29Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell29Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell29Panel.Name = StringTable.Lookup(2489906)
        Me.Cell29Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell29Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(2033))
        Me.Cell29Panel.TabIndex = 0
        '
        'Cell30Heading
        '
        Me.Cell30Heading.Controls.Add(Me.Cell40Label)
        Me.Cell30Heading.Controls.Add(Me.Cell31Label)
        Me.Cell30Heading.Controls.Add(Me.Cell41Input)
        Me.Cell30Heading.Controls.Add(Me.Cell42Input)
        Me.Cell30Heading.Controls.Add(Me.Cell43Label)
        Me.Cell30Heading.Controls.Add(Me.Cell32Input)
        Me.Cell30Heading.Controls.Add(Me.Cell33Input)
        Me.Cell30Heading.Controls.Add(Me.Cell34Label)
        Me.Cell30Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell30Heading.LabelText = StringTable.Lookup(2359102)
        Me.Cell30Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell30Heading.Name = StringTable.Lookup(2467364)
        Me.Cell30Heading.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.Cell30Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(1531))
        Me.Cell30Heading.TabIndex = 1
        '
        'Cell40Label
        '
        Me.Cell40Label.AutoSize = True
        Me.Cell40Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(472))
        Me.Cell40Label.Name = StringTable.Lookup(2467628)
        Me.Cell40Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(26))
        Me.Cell40Label.TabIndex = 6
        Me.Cell40Label.Text = StringTable.Lookup(2465877)
        '
        'Cell31Label
        '
        Me.Cell31Label.AutoSize = True
        Me.Cell31Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell31Label.Name = StringTable.Lookup(2465997)
        Me.Cell31Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(26))
        Me.Cell31Label.TabIndex = 1
        Me.Cell31Label.Text = StringTable.Lookup(2466112)
        '
        'Cell41Input
        '
        Me.Cell41Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(416))
        Me.Cell41Input.Name = StringTable.Lookup(2466415)
        Me.Cell41Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell41Input.TabIndex = 9
        Me.Cell41Input.Tag = StringTable.Lookup(2466661)
        '
        'Cell42Input
        '
        Me.Cell42Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(233))
        Me.Cell42Input.Name = StringTable.Lookup(2466775)
        Me.Cell42Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell42Input.TabIndex = 7
        Me.Cell42Input.Tag = StringTable.Lookup(2472989)
        '
        'Cell43Label
        '
        Me.Cell43Label.AutoSize = True
        Me.Cell43Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1327))
        Me.Cell43Label.Name = StringTable.Lookup(2473049)
        Me.Cell43Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(26))
        Me.Cell43Label.TabIndex = 8
        Me.Cell43Label.Text = StringTable.Lookup(2473232)
        '
        'Cell32Input
        '
        Me.Cell32Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.Cell32Input.Name = StringTable.Lookup(2473534)
        Me.Cell32Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell32Input.TabIndex = 4
        Me.Cell32Input.Tag = StringTable.Lookup(2473647)
        '
        'Cell33Input
        '
        Me.Cell33Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell33Input.Name = StringTable.Lookup(2473841)
        Me.Cell33Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell33Input.TabIndex = 2
        Me.Cell33Input.Tag = StringTable.Lookup(2473824)
        '
        'Cell34Label
        '
        Me.Cell34Label.AutoSize = True
        Me.Cell34Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Cell34Label.Name = StringTable.Lookup(2471950)
        Me.Cell34Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(26))
        Me.Cell34Label.TabIndex = 3
        Me.Cell34Label.Text = StringTable.Lookup(2472475)
        '
        'Cell35Panel
        '
        Me.Cell35Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cell35Panel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(821))
        Me.Cell35Panel.Name = StringTable.Lookup(2472562)
        Me.Cell35Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.Cell35Panel.TabIndex = ConstantTable2.ConstantHashValue(121)
        '
        'Cell36Border
        '
        Me.Cell36Border.Controls.Add(Me.Cell37Panel)
        Me.Cell36Border.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cell36Border.Location = New System.Drawing.Point(5, 5)
        Me.Cell36Border.Name = StringTable.Lookup(2472594)
        Me.Cell36Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell36Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(1194))
        Me.Cell36Border.TabIndex = 1
        '
        'Cell37Panel
        '
        Me.Cell37Panel.BackColor = System.Drawing.Color.White
        Me.Cell37Panel.Controls.Add(Me.Cell38Heading)
        Me.Cell37Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell37Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell37Panel.Name = StringTable.Lookup(2472721)
        Me.Cell37Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell37Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(141))
        Me.Cell37Panel.TabIndex = 0
        '
        'Cell38Heading
        '
        Me.Cell38Heading.Controls.Add(Me.Cell39Label)
        Me.Cell38Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell38Heading.LabelText = StringTable.Lookup(2390865)
        Me.Cell38Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell38Heading.Name = StringTable.Lookup(2472807)
        Me.Cell38Heading.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.Cell38Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(206))
        Me.Cell38Heading.TabIndex = 1
        '
        'Cell39Label
        '
        Me.Cell39Label.AutoSize = True
        Me.Cell39Label.Location = New System.Drawing.Point(8, ConstantTable2.ConstantHashValue(102))
        Me.Cell39Label.Name = StringTable.Lookup(2488452)
        Me.Cell39Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1144), ConstantTable2.ConstantHashValue(26))
        Me.Cell39Label.TabIndex = 2
        Me.Cell39Label.Text = StringTable.Lookup(2488543)
        '
        'DetailsTab
        '
        Me.DetailsTab.Controls.Add(Me.Cell47Border)
        Me.DetailsTab.Controls.Add(Me.Cell52Panel)
        Me.DetailsTab.Controls.Add(Me.Cell53Border)
        Me.DetailsTab.Controls.Add(Me.Cell60Panel)
        Me.DetailsTab.Controls.Add(Me.Cell61Border)
        Me.DetailsTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.DetailsTab.Name = StringTable.Lookup(2488593)
        Me.DetailsTab.Padding = New System.Windows.Forms.Padding(5)
        Me.DetailsTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.DetailsTab.TabIndex = 5
        Me.DetailsTab.Text = StringTable.Lookup(2488695)
        Me.DetailsTab.UseVisualStyleBackColor = True
        '
        'Cell47Border
        '
        Me.Cell47Border.Controls.Add(Me.Cell48Panel)
        Me.Cell47Border.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(340))
        Me.Cell47Border.Name = StringTable.Lookup(2488679)
        Me.Cell47Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell47Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(225))
        Me.Cell47Border.TabIndex = 3
        '
        'Cell48Panel
        '
        Me.Cell48Panel.BackColor = System.Drawing.Color.White
        Me.Cell48Panel.Controls.Add(Me.Cell49Heading)
        Me.Cell48Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell48Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell48Panel.Name = StringTable.Lookup(2488798)
        Me.Cell48Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell48Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(2033))
        Me.Cell48Panel.TabIndex = 0
        '
        'Cell49Heading
        '
        Me.Cell49Heading.Controls.Add(Me.Cell50Label)
        Me.Cell49Heading.Controls.Add(Me.Cell51Input)
        Me.Cell49Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell49Heading.LabelText = StringTable.Lookup(2394964)
        Me.Cell49Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell49Heading.Name = StringTable.Lookup(2488937)
        Me.Cell49Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1531))
        Me.Cell49Heading.TabIndex = 0
        '
        'Cell50Label
        '
        Me.Cell50Label.AutoSize = True
        Me.Cell50Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell50Label.Name = StringTable.Lookup(2488901)
        Me.Cell50Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(26))
        Me.Cell50Label.TabIndex = 1
        Me.Cell50Label.Text = StringTable.Lookup(2393104)
        '
        'Cell51Input
        '
        Me.Cell51Input.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cell51Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell51Input.Name = StringTable.Lookup(2489097)
        Me.Cell51Input.ReadOnly = True
        Me.Cell51Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell51Input.TabIndex = 2
        Me.Cell51Input.TabStop = False
        '
        'Cell52Panel
        '
        Me.Cell52Panel.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cell52Panel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(340))
        Me.Cell52Panel.Name = StringTable.Lookup(2489243)
        Me.Cell52Panel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(225))
        Me.Cell52Panel.TabIndex = ConstantTable2.ConstantHashValue(68)
        '
        'Cell53Border
        '
        Me.Cell53Border.Controls.Add(Me.Cell54Panel)
        Me.Cell53Border.Dock = System.Windows.Forms.DockStyle.Left
        Me.Cell53Border.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(340))
        Me.Cell53Border.Name = StringTable.Lookup(2477520)
        Me.Cell53Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell53Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(225))
        Me.Cell53Border.TabIndex = 2
        '
        'Cell54Panel
        '
        Me.Cell54Panel.BackColor = System.Drawing.Color.White
        Me.Cell54Panel.Controls.Add(Me.Cell55Heading)
        Me.Cell54Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell54Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell54Panel.Name = StringTable.Lookup(2477819)
        Me.Cell54Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell54Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(2033))
        Me.Cell54Panel.TabIndex = 0
        '
        'Cell55Heading
        '
        Me.Cell55Heading.Controls.Add(Me.Cell56Label)
        Me.Cell55Heading.Controls.Add(Me.Cell57Input)
        Me.Cell55Heading.Controls.Add(Me.Cell58Input)
        Me.Cell55Heading.Controls.Add(Me.Cell59Label)
        Me.Cell55Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell55Heading.LabelText = StringTable.Lookup(2359102)
        Me.Cell55Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell55Heading.Name = StringTable.Lookup(2441866)
        Me.Cell55Heading.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.Cell55Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(1531))
        Me.Cell55Heading.TabIndex = 1
        '
        'Cell56Label
        '
        Me.Cell56Label.AutoSize = True
        Me.Cell56Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Cell56Label.Name = StringTable.Lookup(2441953)
        Me.Cell56Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(26))
        Me.Cell56Label.TabIndex = 1
        Me.Cell56Label.Text = StringTable.Lookup(2441947)
        '
        'Cell57Input
        '
        Me.Cell57Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.Cell57Input.Name = StringTable.Lookup(2442009)
        Me.Cell57Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell57Input.TabIndex = 4
        Me.Cell57Input.Tag = StringTable.Lookup(2441993)
        '
        'Cell58Input
        '
        Me.Cell58Input.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.Cell58Input.Name = StringTable.Lookup(2442099)
        Me.Cell58Input.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.Cell58Input.TabIndex = 2
        Me.Cell58Input.Tag = StringTable.Lookup(2448890)
        '
        'Cell59Label
        '
        Me.Cell59Label.AutoSize = True
        Me.Cell59Label.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Cell59Label.Name = StringTable.Lookup(2449017)
        Me.Cell59Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(634), ConstantTable2.ConstantHashValue(26))
        Me.Cell59Label.TabIndex = 3
        Me.Cell59Label.Text = StringTable.Lookup(2449055)
        '
        'Cell60Panel
        '
        Me.Cell60Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cell60Panel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(821))
        Me.Cell60Panel.Name = StringTable.Lookup(2445481)
        Me.Cell60Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.Cell60Panel.TabIndex = ConstantTable2.ConstantHashValue(121)
        '
        'Cell61Border
        '
        Me.Cell61Border.Controls.Add(Me.Cell62Panel)
        Me.Cell61Border.Dock = System.Windows.Forms.DockStyle.Top
        Me.Cell61Border.Location = New System.Drawing.Point(5, 5)
        Me.Cell61Border.Name = StringTable.Lookup(2445695)
        Me.Cell61Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell61Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(1194))
        Me.Cell61Border.TabIndex = 1
        '
        'Cell62Panel
        '
        Me.Cell62Panel.BackColor = System.Drawing.Color.White
        Me.Cell62Panel.Controls.Add(Me.Cell63Heading)
        Me.Cell62Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell62Panel.Location = New System.Drawing.Point(1, 1)
        Me.Cell62Panel.Name = StringTable.Lookup(2445800)
        Me.Cell62Panel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Cell62Panel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(141))
        Me.Cell62Panel.TabIndex = 0
        '
        'Cell63Heading
        '
        Me.Cell63Heading.Controls.Add(Me.Cell64Label)
        Me.Cell63Heading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cell63Heading.LabelText = StringTable.Lookup(2390865)
        Me.Cell63Heading.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.Cell63Heading.Name = StringTable.Lookup(2445778)
        Me.Cell63Heading.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.Cell63Heading.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(206))
        Me.Cell63Heading.TabIndex = 1
        '
        'Cell64Label
        '
        Me.Cell64Label.AutoSize = True
        Me.Cell64Label.Location = New System.Drawing.Point(8, ConstantTable2.ConstantHashValue(102))
        Me.Cell64Label.Name = StringTable.Lookup(2467060)
        Me.Cell64Label.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(26))
        Me.Cell64Label.TabIndex = 2
        Me.Cell64Label.Text = StringTable.Lookup(2467100)
        '
        'HistoryTab
        '
        Me.HistoryTab.Controls.Add(Me.Cell65Border)
        Me.HistoryTab.Controls.Add(Me.Panel2)
        Me.HistoryTab.Controls.Add(Me.BlueBorder1)
        Me.HistoryTab.Controls.Add(Me.Panel4)
        Me.HistoryTab.Controls.Add(Me.BlueBorder2)
        Me.HistoryTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.HistoryTab.Name = StringTable.Lookup(2467154)
        Me.HistoryTab.Padding = New System.Windows.Forms.Padding(5)
        Me.HistoryTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.HistoryTab.TabIndex = 6
        Me.HistoryTab.Text = StringTable.Lookup(2467255)
        Me.HistoryTab.UseVisualStyleBackColor = True
        '
        'Cell65Border
        '
        Me.Cell65Border.Controls.Add(Me.Panel1)
        Me.Cell65Border.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(58))
        Me.Cell65Border.Name = StringTable.Lookup(2461354)
        Me.Cell65Border.Padding = New System.Windows.Forms.Padding(1)
        Me.Cell65Border.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(529))
        Me.Cell65Border.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.HeadingUnderline1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = StringTable.Lookup(2459650)
        Me.Panel1.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(547))
        Me.Panel1.TabIndex = 0
        '
        'HeadingUnderline1
        '
        Me.HeadingUnderline1.Controls.Add(Me.Label5)
        Me.HeadingUnderline1.Controls.Add(Me.TextBox4)
        Me.HeadingUnderline1.Controls.Add(Me.Label1)
        Me.HeadingUnderline1.Controls.Add(Me.TextBox1)
        Me.HeadingUnderline1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline1.LabelText = StringTable.Lookup(2394964)
        Me.HeadingUnderline1.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline1.Name = StringTable.Lookup(2458002)
        Me.HeadingUnderline1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(301))
        Me.HeadingUnderline1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Label5.Name = StringTable.Lookup(2458091)
        Me.Label5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(26))
        Me.Label5.TabIndex = 3
        Me.Label5.Text = StringTable.Lookup(2458239)
        '
        'TextBox4
        '
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox4.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.TextBox4.Name = StringTable.Lookup(2463630)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Label1.Name = StringTable.Lookup(2463696)
        Me.Label1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(26))
        Me.Label1.TabIndex = 1
        Me.Label1.Text = StringTable.Lookup(2461729)
        '
        'TextBox1
        '
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox1.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.TextBox1.Name = StringTable.Lookup(2461769)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(58))
        Me.Panel2.Name = StringTable.Lookup(2461827)
        Me.Panel2.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(529))
        Me.Panel2.TabIndex = ConstantTable2.ConstantHashValue(120)
        '
        'BlueBorder1
        '
        Me.BlueBorder1.Controls.Add(Me.Panel3)
        Me.BlueBorder1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BlueBorder1.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(58))
        Me.BlueBorder1.Name = StringTable.Lookup(2462024)
        Me.BlueBorder1.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorder1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(529))
        Me.BlueBorder1.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.HeadingUnderline2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = StringTable.Lookup(2462379)
        Me.Panel3.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(547))
        Me.Panel3.TabIndex = 0
        '
        'HeadingUnderline2
        '
        Me.HeadingUnderline2.Controls.Add(Me.TextBox5)
        Me.HeadingUnderline2.Controls.Add(Me.Label6)
        Me.HeadingUnderline2.Controls.Add(Me.Label2)
        Me.HeadingUnderline2.Controls.Add(Me.TextBox2)
        Me.HeadingUnderline2.Controls.Add(Me.TextBox3)
        Me.HeadingUnderline2.Controls.Add(Me.Label3)
        Me.HeadingUnderline2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline2.LabelText = StringTable.Lookup(2359102)
        Me.HeadingUnderline2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline2.Name = StringTable.Lookup(2477941)
        Me.HeadingUnderline2.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.HeadingUnderline2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(301))
        Me.HeadingUnderline2.TabIndex = 1
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(59))
        Me.TextBox5.Name = StringTable.Lookup(2476443)
        Me.TextBox5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox5.TabIndex = 6
        Me.TextBox5.Tag = StringTable.Lookup(2476604)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(37))
        Me.Label6.Name = StringTable.Lookup(2476645)
        Me.Label6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(523), ConstantTable2.ConstantHashValue(26))
        Me.Label6.TabIndex = 5
        Me.Label6.Text = StringTable.Lookup(2476905)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Label2.Name = StringTable.Lookup(2475890)
        Me.Label2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(158), ConstantTable2.ConstantHashValue(26))
        Me.Label2.TabIndex = 1
        Me.Label2.Text = StringTable.Lookup(2474152)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.TextBox2.Name = StringTable.Lookup(2480892)
        Me.TextBox2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Tag = StringTable.Lookup(2499656)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.TextBox3.Name = StringTable.Lookup(2499934)
        Me.TextBox3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Tag = StringTable.Lookup(2500011)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Label3.Name = StringTable.Lookup(2499975)
        Me.Label3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(26))
        Me.Label3.TabIndex = 3
        Me.Label3.Text = StringTable.Lookup(2432707)
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(1146))
        Me.Panel4.Name = StringTable.Lookup(2499078)
        Me.Panel4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.Panel4.TabIndex = ConstantTable2.ConstantHashValue(87)
        '
        'BlueBorder2
        '
        Me.BlueBorder2.Controls.Add(Me.Panel5)
        Me.BlueBorder2.Dock = System.Windows.Forms.DockStyle.Top
        Me.BlueBorder2.Location = New System.Drawing.Point(5, 5)
        Me.BlueBorder2.Name = StringTable.Lookup(2499172)
        Me.BlueBorder2.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorder2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(105))
        Me.BlueBorder2.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.HeadingUnderline3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(1, 1)
        Me.Panel5.Name = StringTable.Lookup(2499226)
        Me.Panel5.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(505))
        Me.Panel5.TabIndex = 0
        '
        'HeadingUnderline3
        '
        Me.HeadingUnderline3.Controls.Add(Me.Label4)
        Me.HeadingUnderline3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline3.LabelText = StringTable.Lookup(2390865)
        Me.HeadingUnderline3.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline3.Name = StringTable.Lookup(2505776)
        Me.HeadingUnderline3.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.HeadingUnderline3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(138))
        Me.HeadingUnderline3.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, ConstantTable2.ConstantHashValue(102))
        Me.Label4.Name = StringTable.Lookup(2505740)
        Me.Label4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1986), ConstantTable2.ConstantHashValue(164))
        Me.Label4.TabIndex = 2
        Me.Label4.Text = resources.GetString(StringTable.Lookup(2505832))
        '
        'ReportTab
        '
        Me.ReportTab.Controls.Add(Me.BlueBorder3)
        Me.ReportTab.Controls.Add(Me.Panel7)
        Me.ReportTab.Controls.Add(Me.BlueBorder4)
        Me.ReportTab.Controls.Add(Me.Panel9)
        Me.ReportTab.Controls.Add(Me.BlueBorder5)
        Me.ReportTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.ReportTab.Name = StringTable.Lookup(2506134)
        Me.ReportTab.Padding = New System.Windows.Forms.Padding(5)
        Me.ReportTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.ReportTab.TabIndex = 7
        Me.ReportTab.Text = StringTable.Lookup(2418803)
        Me.ReportTab.UseVisualStyleBackColor = True
        '
        'BlueBorder3
        '
        Me.BlueBorder3.Controls.Add(Me.Panel6)
        Me.BlueBorder3.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(58))
        Me.BlueBorder3.Name = StringTable.Lookup(2418823)
        Me.BlueBorder3.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorder3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(529))
        Me.BlueBorder3.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.HeadingUnderline4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = StringTable.Lookup(2418883)
        Me.Panel6.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(547))
        Me.Panel6.TabIndex = 0
        '
        'HeadingUnderline4
        '
        Me.HeadingUnderline4.Controls.Add(Me.Label7)
        Me.HeadingUnderline4.Controls.Add(Me.TextBox6)
        Me.HeadingUnderline4.Controls.Add(Me.Label13)
        Me.HeadingUnderline4.Controls.Add(Me.Label8)
        Me.HeadingUnderline4.Controls.Add(Me.TextBox7)
        Me.HeadingUnderline4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline4.LabelText = StringTable.Lookup(2394964)
        Me.HeadingUnderline4.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline4.Name = StringTable.Lookup(2418999)
        Me.HeadingUnderline4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(301))
        Me.HeadingUnderline4.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Label7.Name = StringTable.Lookup(2419125)
        Me.Label7.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(26))
        Me.Label7.TabIndex = 3
        Me.Label7.Text = StringTable.Lookup(2419109)
        '
        'TextBox6
        '
        Me.TextBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox6.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.TextBox6.Name = StringTable.Lookup(2419073)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox6.TabIndex = 4
        Me.TextBox6.TabStop = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(59))
        Me.Label13.Name = StringTable.Lookup(2419145)
        Me.Label13.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2044), ConstantTable2.ConstantHashValue(768))
        Me.Label13.TabIndex = 5
        Me.Label13.Text = StringTable.Lookup(2419319)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Label8.Name = StringTable.Lookup(2419400)
        Me.Label8.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(963), ConstantTable2.ConstantHashValue(26))
        Me.Label8.TabIndex = 1
        Me.Label8.Text = StringTable.Lookup(2419515)
        '
        'TextBox7
        '
        Me.TextBox7.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox7.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.TextBox7.Name = StringTable.Lookup(2419456)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox7.TabIndex = 2
        Me.TextBox7.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(58))
        Me.Panel7.Name = StringTable.Lookup(2418176)
        Me.Panel7.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(529))
        Me.Panel7.TabIndex = ConstantTable2.ConstantHashValue(458)
        '
        'BlueBorder4
        '
        Me.BlueBorder4.Controls.Add(Me.Panel8)
        Me.BlueBorder4.Dock = System.Windows.Forms.DockStyle.Left
        Me.BlueBorder4.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(58))
        Me.BlueBorder4.Name = StringTable.Lookup(2418302)
        Me.BlueBorder4.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorder4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(529))
        Me.BlueBorder4.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.HeadingUnderline5)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(1, 1)
        Me.Panel8.Name = StringTable.Lookup(2418264)
        Me.Panel8.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel8.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(547))
        Me.Panel8.TabIndex = 0
        '
        'HeadingUnderline5
        '
        Me.HeadingUnderline5.Controls.Add(Me.TextBox8)
        Me.HeadingUnderline5.Controls.Add(Me.Label9)
        Me.HeadingUnderline5.Controls.Add(Me.Label10)
        Me.HeadingUnderline5.Controls.Add(Me.TextBox9)
        Me.HeadingUnderline5.Controls.Add(Me.TextBox10)
        Me.HeadingUnderline5.Controls.Add(Me.Label11)
        Me.HeadingUnderline5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline5.LabelText = StringTable.Lookup(2359102)
        Me.HeadingUnderline5.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline5.Name = StringTable.Lookup(2365657)
        Me.HeadingUnderline5.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.HeadingUnderline5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(301))
        Me.HeadingUnderline5.TabIndex = 1
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(59))
        Me.TextBox8.Name = StringTable.Lookup(2365755)
        Me.TextBox8.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox8.TabIndex = 6
        Me.TextBox8.Tag = StringTable.Lookup(2365819)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(37))
        Me.Label9.Name = StringTable.Lookup(2363491)
        Me.Label9.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(26))
        Me.Label9.TabIndex = 5
        Me.Label9.Text = StringTable.Lookup(2363469)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.Label10.Name = StringTable.Lookup(2387278)
        Me.Label10.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(26))
        Me.Label10.TabIndex = 1
        Me.Label10.Text = StringTable.Lookup(2387384)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.TextBox9.Name = StringTable.Lookup(2387356)
        Me.TextBox9.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox9.TabIndex = 4
        Me.TextBox9.Tag = StringTable.Lookup(2387541)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.TextBox10.Name = StringTable.Lookup(2387607)
        Me.TextBox10.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.TextBox10.TabIndex = 2
        Me.TextBox10.Tag = StringTable.Lookup(2387681)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.Label11.Name = StringTable.Lookup(2387665)
        Me.Label11.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3175), ConstantTable2.ConstantHashValue(26))
        Me.Label11.TabIndex = 3
        Me.Label11.Text = StringTable.Lookup(2387659)
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(1146))
        Me.Panel9.Name = StringTable.Lookup(2390338)
        Me.Panel9.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), 5)
        Me.Panel9.TabIndex = ConstantTable2.ConstantHashValue(102)
        '
        'BlueBorder5
        '
        Me.BlueBorder5.Controls.Add(Me.Panel10)
        Me.BlueBorder5.Dock = System.Windows.Forms.DockStyle.Top
        Me.BlueBorder5.Location = New System.Drawing.Point(5, 5)
        Me.BlueBorder5.Name = StringTable.Lookup(2390472)
        Me.BlueBorder5.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorder5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3270), ConstantTable2.ConstantHashValue(105))
        Me.BlueBorder5.TabIndex = 1
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Controls.Add(Me.HeadingUnderline6)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(1, 1)
        Me.Panel10.Name = StringTable.Lookup(2390887)
        Me.Panel10.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel10.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3448), ConstantTable2.ConstantHashValue(505))
        Me.Panel10.TabIndex = 0
        '
        'HeadingUnderline6
        '
        Me.HeadingUnderline6.Controls.Add(Me.Label12)
        Me.HeadingUnderline6.Controls.Add(Me.RadioButton1)
        Me.HeadingUnderline6.Controls.Add(Me.RadioButton2)
        Me.HeadingUnderline6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline6.LabelText = StringTable.Lookup(2390865)
        Me.HeadingUnderline6.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline6.Name = StringTable.Lookup(2390956)
        Me.HeadingUnderline6.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.HeadingUnderline6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3451), ConstantTable2.ConstantHashValue(138))
        Me.HeadingUnderline6.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, ConstantTable2.ConstantHashValue(102))
        Me.Label12.Name = StringTable.Lookup(2418263)
        Me.Label12.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1986), ConstantTable2.ConstantHashValue(23))
        Me.Label12.TabIndex = 5
        Me.Label12.Text = StringTable.Lookup(2423381)
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantHashValue(89))
        Me.RadioButton1.Name = StringTable.Lookup(2423594)
        Me.RadioButton1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(687), ConstantTable2.ConstantHashValue(65))
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = StringTable.Lookup(2423643)
        Me.RadioButton1.Text = StringTable.Lookup(2423743)
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantHashValue(47))
        Me.RadioButton2.Name = StringTable.Lookup(2423684)
        Me.RadioButton2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(65))
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = StringTable.Lookup(2423768)
        Me.RadioButton2.Text = StringTable.Lookup(2423751)
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BlueBorder6)
        Me.TabPage1.Controls.Add(Me.FirstPanel)
        Me.TabPage1.Controls.Add(Me.FirstBorderPanel)
        Me.TabPage1.Controls.Add(Me.ThirdPanel)
        Me.TabPage1.Controls.Add(Me.ThirdBorderPanel)
        Me.TabPage1.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(109))
        Me.TabPage1.Name = StringTable.Lookup(2421776)
        Me.TabPage1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(2964))
        Me.TabPage1.TabIndex = 8
        Me.TabPage1.Text = StringTable.Lookup(2421762)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BlueBorder6
        '
        Me.BlueBorder6.Controls.Add(Me.Panel13)
        Me.BlueBorder6.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(1146))
        Me.BlueBorder6.Name = StringTable.Lookup(2421858)
        Me.BlueBorder6.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorder6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(291), ConstantTable2.ConstantHashValue(773))
        Me.BlueBorder6.TabIndex = ConstantTable2.ConstantHashValue(458)
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.HeadingUnderline7)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(1, 1)
        Me.Panel13.Name = StringTable.Lookup(2422010)
        Me.Panel13.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.Panel13.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1309), ConstantTable2.ConstantHashValue(448))
        Me.Panel13.TabIndex = 0
        '
        'HeadingUnderline7
        '
        Me.HeadingUnderline7.Controls.Add(Me.FirstLabel)
        Me.HeadingUnderline7.Controls.Add(Me.FirstTextBox)
        Me.HeadingUnderline7.Controls.Add(Me.SecondLabel)
        Me.HeadingUnderline7.Controls.Add(Me.SecondTextBox)
        Me.HeadingUnderline7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderline7.LabelText = StringTable.Lookup(2394964)
        Me.HeadingUnderline7.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.HeadingUnderline7.Name = StringTable.Lookup(2421976)
        Me.HeadingUnderline7.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(521))
        Me.HeadingUnderline7.TabIndex = 0
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.FirstLabel.Name = StringTable.Lookup(2422018)
        Me.FirstLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2059), ConstantTable2.ConstantHashValue(26))
        Me.FirstLabel.TabIndex = 3
        Me.FirstLabel.Text = StringTable.Lookup(2422142)
        '
        'FirstTextBox
        '
        Me.FirstTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.FirstTextBox.Name = StringTable.Lookup(2422089)
        Me.FirstTextBox.ReadOnly = True
        Me.FirstTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.FirstTextBox.TabIndex = 4
        Me.FirstTextBox.TabStop = False
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.SecondLabel.Name = StringTable.Lookup(2422192)
        Me.SecondLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2038), ConstantTable2.ConstantHashValue(26))
        Me.SecondLabel.TabIndex = 1
        Me.SecondLabel.Text = StringTable.Lookup(2422170)
        '
        'SecondTextBox
        '
        Me.SecondTextBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.SecondTextBox.Name = StringTable.Lookup(2327832)
        Me.SecondTextBox.ReadOnly = True
        Me.SecondTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.SecondTextBox.TabIndex = 2
        Me.SecondTextBox.TabStop = False
        '
        'FirstPanel
        '
        Me.FirstPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.FirstPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(1146))
        Me.FirstPanel.Name = StringTable.Lookup(2327825)
        Me.FirstPanel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(773))
        Me.FirstPanel.TabIndex = ConstantTable2.ConstantHashValue(30)
        '
        'FirstBorderPanel
        '
        Me.FirstBorderPanel.Controls.Add(Me.SecondPanel)
        Me.FirstBorderPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.FirstBorderPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(1146))
        Me.FirstBorderPanel.Name = StringTable.Lookup(2354566)
        Me.FirstBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FirstBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(773))
        Me.FirstBorderPanel.TabIndex = ConstantTable2.ConstantHashValue(66)
        '
        'SecondPanel
        '
        Me.SecondPanel.BackColor = System.Drawing.Color.White
        Me.SecondPanel.Controls.Add(Me.SecondHeadingPanel)
        Me.SecondPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondPanel.Location = New System.Drawing.Point(1, 1)
        Me.SecondPanel.Name = StringTable.Lookup(2354730)
        Me.SecondPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.SecondPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(448))
        Me.SecondPanel.TabIndex = 0
        '
        'SecondHeadingPanel
        '
        Me.SecondHeadingPanel.Controls.Add(Me.ThirdLabel)
        Me.SecondHeadingPanel.Controls.Add(Me.ThirdTextBox)
        Me.SecondHeadingPanel.Controls.Add(Me.FourthTextBox)
        Me.SecondHeadingPanel.Controls.Add(Me.FourthLabel)
        Me.SecondHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondHeadingPanel.LabelText = StringTable.Lookup(2359102)
        Me.SecondHeadingPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.SecondHeadingPanel.Name = StringTable.Lookup(2369320)
        Me.SecondHeadingPanel.Padding = New System.Windows.Forms.Padding(3, ConstantTable2.ConstantHashValue(4), 3, 0)
        Me.SecondHeadingPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(521))
        Me.SecondHeadingPanel.TabIndex = 1
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(102))
        Me.ThirdLabel.Name = StringTable.Lookup(2369299)
        Me.ThirdLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(26))
        Me.ThirdLabel.TabIndex = 1
        Me.ThirdLabel.Text = StringTable.Lookup(2369283)
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(76))
        Me.ThirdTextBox.Name = StringTable.Lookup(2369384)
        Me.ThirdTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.ThirdTextBox.TabIndex = 4
        Me.ThirdTextBox.Tag = StringTable.Lookup(2369443)
        '
        'FourthTextBox
        '
        Me.FourthTextBox.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(114))
        Me.FourthTextBox.Name = StringTable.Lookup(2368348)
        Me.FourthTextBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(87))
        Me.FourthTextBox.TabIndex = 2
        Me.FourthTextBox.Tag = StringTable.Lookup(2374696)
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1194))
        Me.FourthLabel.Name = StringTable.Lookup(2372041)
        Me.FourthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(336), ConstantTable2.ConstantHashValue(26))
        Me.FourthLabel.TabIndex = 3
        Me.FourthLabel.Text = StringTable.Lookup(2372146)
        '
        'ThirdPanel
        '
        Me.ThirdPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ThirdPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(105))
        Me.ThirdPanel.Name = StringTable.Lookup(2372134)
        Me.ThirdPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), 5)
        Me.ThirdPanel.TabIndex = ConstantTable2.ConstantHashValue(102)
        '
        'ThirdBorderPanel
        '
        Me.ThirdBorderPanel.Controls.Add(Me.FourthPanel)
        Me.ThirdBorderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ThirdBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.ThirdBorderPanel.Name = StringTable.Lookup(2372100)
        Me.ThirdBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ThirdBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1562), ConstantTable2.ConstantHashValue(105))
        Me.ThirdBorderPanel.TabIndex = ConstantTable2.ConstantHashValue(88)
        '
        'FourthPanel
        '
        Me.FourthPanel.BackColor = System.Drawing.Color.White
        Me.FourthPanel.Controls.Add(Me.ThirdHeadingPanel)
        Me.FourthPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FourthPanel.Location = New System.Drawing.Point(1, 1)
        Me.FourthPanel.Name = StringTable.Lookup(2372187)
        Me.FourthPanel.Padding = New System.Windows.Forms.Padding(ConstantTable2.ConstantHashValue(4))
        Me.FourthPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1465), ConstantTable2.ConstantHashValue(505))
        Me.FourthPanel.TabIndex = 0
        '
        'ThirdHeadingPanel
        '
        Me.ThirdHeadingPanel.Controls.Add(Me.FifthLabel)
        Me.ThirdHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdHeadingPanel.LabelText = StringTable.Lookup(2390865)
        Me.ThirdHeadingPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(4))
        Me.ThirdHeadingPanel.Name = StringTable.Lookup(2419751)
        Me.ThirdHeadingPanel.Padding = New System.Windows.Forms.Padding(0, ConstantTable2.ConstantHashValue(4), 0, 0)
        Me.ThirdHeadingPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3187), ConstantTable2.ConstantHashValue(138))
        Me.ThirdHeadingPanel.TabIndex = 1
        '
        'FifthLabel
        '
        Me.FifthLabel.Location = New System.Drawing.Point(8, ConstantTable2.ConstantHashValue(102))
        Me.FifthLabel.Name = StringTable.Lookup(2419836)
        Me.FifthLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1986), ConstantTable2.ConstantHashValue(164))
        Me.FifthLabel.TabIndex = 2
        Me.FifthLabel.Text = resources.GetString(StringTable.Lookup(2419807))
        '
        'BottomBorderPanel
        '
        Me.BottomBorderPanel.Controls.Add(Me.Panel12)
        Me.BottomBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomBorderPanel.Name = StringTable.Lookup(2420072)
        Me.BottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BottomBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(3447))
        Me.BottomBorderPanel.TabIndex = 3
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610))
        Me.Panel12.Controls.Add(Me.RichTextBox_Notes)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(1, 1)
        Me.Panel12.Name = StringTable.Lookup(2420054)
        Me.Panel12.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel12.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(3445))
        Me.Panel12.TabIndex = 5
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.FromArgb(ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(2610))
        Me.RichTextBox_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Notes.DetectUrls = False
        Me.RichTextBox_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(5, 5)
        Me.RichTextBox_Notes.Name = StringTable.Lookup(2420113)
        Me.RichTextBox_Notes.ReadOnly = True
        Me.RichTextBox_Notes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(2669))
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.TabStop = False
        Me.RichTextBox_Notes.Text = ""
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.Button1)
        Me.ContentPanel.Controls.Add(Me.ActionButton)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ContentPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(3301))
        Me.ContentPanel.Name = StringTable.Lookup(2420099)
        Me.ContentPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(133), ConstantTable2.ConstantHashValue(108))
        Me.ContentPanel.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(0, 0, 0, 0)
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = Global.PASS_2025.My.Resources.Resources.Picture077
        Me.Button1.ImageAlign = CType(ConstantTable2.ConstantHashValue(26), System.Drawing.ContentAlignment)
        Me.Button1.Location = New System.Drawing.Point(0, 5)
        Me.Button1.Name = StringTable.Lookup(2420214)
        Me.Button1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(19))
        Me.Button1.TabIndex = 0
        Me.Button1.Tag = ""
        Me.Button1.Text = StringTable.Lookup(2420262)
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button1, StringTable.Lookup(2420349))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ActionButton
        '
        Me.ActionButton.Anchor = CType(ConstantTable2.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.ActionButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActionButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(988), 5)
        Me.ActionButton.Margin = New System.Windows.Forms.Padding(5)
        Me.ActionButton.Name = StringTable.Lookup(2420531)
        Me.ActionButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(19))
        Me.ActionButton.TabIndex = 2
        Me.ActionButton.Tag = StringTable.Lookup(2420590)
        Me.ActionButton.Text = StringTable.Lookup(2418709)
        Me.ActionButton.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Button2)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(5, 0)
        Me.Panel11.Name = StringTable.Lookup(2432315)
        Me.Panel11.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Panel11.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(133), ConstantTable2.ConstantHashValue(30))
        Me.Panel11.TabIndex = ConstantTable2.ConstantHashValue(154)
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(0, 0, 0, 0)
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage054
        Me.Button2.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(543), 1)
        Me.Button2.Name = StringTable.Lookup(2432296)
        Me.Button2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66))
        Me.Button2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Button2, StringTable.Lookup(2432278))
        Me.Button2.UseVisualStyleBackColor = True
        '
        'SigmaFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.ActionButton
        Me.ClientSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(75), ConstantTable2.ConstantHashValue(3182))
        Me.Controls.Add(Me.FormBackPanel)
        Me.Icon = CType(resources.GetObject(StringTable.Lookup(2432346)), System.Drawing.Icon)
        Me.Name = StringTable.Lookup(2432330)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringTable.Lookup(2432327)
        Me.FormBackPanel.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.TopBorderPanel.ResumeLayout(False)
        Me.LeftContentPanel.ResumeLayout(False)
        Me.RightContentPanel.ResumeLayout(False)
        Me.SettingsTabs.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.ListBorderPanel.ResumeLayout(False)
        Me.ListInnerPanelOne.ResumeLayout(False)
        Me.ListHeadingUnderline.ResumeLayout(False)
        Me.ListHeadingUnderline.PerformLayout()
        Me.ListBorderPanelTwo.ResumeLayout(False)
        Me.ListInnerPanelTwo.ResumeLayout(False)
        Me.GeneralHeadingUnderline.ResumeLayout(False)
        Me.GeneralHeadingUnderline.PerformLayout()
        Me.GeneralPanelTwo.ResumeLayout(False)
        Me.GeneralBorderPanel.ResumeLayout(False)
        CType(Me.SpreadGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        CType(Me.ActiveSheetView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GeneralPanelOne.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        Me.TitleBorderPanel.ResumeLayout(False)
        Me.TitleInnerPanel.ResumeLayout(False)
        Me.TitleHeadingUnderline.ResumeLayout(False)
        Me.TitleHeadingUnderline.PerformLayout()
        Me.PreviewTab.ResumeLayout(False)
        Me.PreviewBorderPanel.ResumeLayout(False)
        Me.PreviewInnerPanel.ResumeLayout(False)
        Me.PreviewHeadingUnderline.ResumeLayout(False)
        Me.PreviewHeadingUnderline.PerformLayout()
        Me.FooterBorderPanel.ResumeLayout(False)
        Me.FooterInnerPanel.ResumeLayout(False)
        Me.FooterHeadingUnderline.ResumeLayout(False)
        Me.FooterHeadingUnderline.PerformLayout()
        Me.FooterBorderPanelTwo.ResumeLayout(False)
        Me.FooterPanelTwo.ResumeLayout(False)
        Me.FooterHeadingUnderlineTwo.ResumeLayout(False)
        Me.FooterHeadingUnderlineTwo.PerformLayout()
        Me.ListTab.ResumeLayout(False)
        Me.Cell06Border.ResumeLayout(False)
        Me.Cell07Panel.ResumeLayout(False)
        Me.Cell08Heading.ResumeLayout(False)
        Me.Cell08Heading.PerformLayout()
        Me.Cell12Border.ResumeLayout(False)
        Me.Cell13Panel.ResumeLayout(False)
        Me.Cell14Heading.ResumeLayout(False)
        Me.Cell14Heading.PerformLayout()
        Me.Cell20Border.ResumeLayout(False)
        Me.Cell21Panel.ResumeLayout(False)
        Me.Cell22Heading.ResumeLayout(False)
        Me.Cell22Heading.PerformLayout()
        Me.OptionsTab.ResumeLayout(False)
        Me.Cell25Border.ResumeLayout(False)
        Me.Cell26Panel.ResumeLayout(False)
        Me.Cell44Heading.ResumeLayout(False)
        Me.Cell44Heading.PerformLayout()
        Me.Cell28Border.ResumeLayout(False)
        Me.Cell29Panel.ResumeLayout(False)
        Me.Cell30Heading.ResumeLayout(False)
        Me.Cell30Heading.PerformLayout()
        Me.Cell36Border.ResumeLayout(False)
        Me.Cell37Panel.ResumeLayout(False)
        Me.Cell38Heading.ResumeLayout(False)
        Me.Cell38Heading.PerformLayout()
        Me.DetailsTab.ResumeLayout(False)
        Me.Cell47Border.ResumeLayout(False)
        Me.Cell48Panel.ResumeLayout(False)
        Me.Cell49Heading.ResumeLayout(False)
        Me.Cell49Heading.PerformLayout()
        Me.Cell53Border.ResumeLayout(False)
        Me.Cell54Panel.ResumeLayout(False)
        Me.Cell55Heading.ResumeLayout(False)
        Me.Cell55Heading.PerformLayout()
        Me.Cell61Border.ResumeLayout(False)
        Me.Cell62Panel.ResumeLayout(False)
        Me.Cell63Heading.ResumeLayout(False)
        Me.Cell63Heading.PerformLayout()
        Me.HistoryTab.ResumeLayout(False)
        Me.Cell65Border.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.HeadingUnderline1.ResumeLayout(False)
        Me.HeadingUnderline1.PerformLayout()
        Me.BlueBorder1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.HeadingUnderline2.ResumeLayout(False)
        Me.HeadingUnderline2.PerformLayout()
        Me.BlueBorder2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.HeadingUnderline3.ResumeLayout(False)
        Me.HeadingUnderline3.PerformLayout()
        Me.ReportTab.ResumeLayout(False)
        Me.BlueBorder3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.HeadingUnderline4.ResumeLayout(False)
        Me.HeadingUnderline4.PerformLayout()
        Me.BlueBorder4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.HeadingUnderline5.ResumeLayout(False)
        Me.HeadingUnderline5.PerformLayout()
        Me.BlueBorder5.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.HeadingUnderline6.ResumeLayout(False)
        Me.HeadingUnderline6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.BlueBorder6.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.HeadingUnderline7.ResumeLayout(False)
        Me.HeadingUnderline7.PerformLayout()
        Me.FirstBorderPanel.ResumeLayout(False)
        Me.SecondPanel.ResumeLayout(False)
        Me.SecondHeadingPanel.ResumeLayout(False)
        Me.SecondHeadingPanel.PerformLayout()
        Me.ThirdBorderPanel.ResumeLayout(False)
        Me.FourthPanel.ResumeLayout(False)
        Me.ThirdHeadingPanel.ResumeLayout(False)
        Me.ThirdHeadingPanel.PerformLayout()
        Me.BottomBorderPanel.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
