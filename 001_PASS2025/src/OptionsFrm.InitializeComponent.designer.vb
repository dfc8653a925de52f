Partial Class OptionsFrm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.OptionsTabs = New GALVITRO2.TabControlNC()
        Me.GeneralTab = New System.Windows.Forms.TabPage()
        Me.HeadingPanel442 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.CheckBox042 = New GALVITRO2.CheckBoxNC()
        Me.HeadingPanel57 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label73 = New GALVITRO2.LabelNC()
        Me.ComboBox74 = New GALVITRO2.ComboBoxNC()
        Me.ComboBox532 = New GALVITRO2.ComboBoxNC()
        Me.Label54 = New GALVITRO2.LabelNC()
        Me.Label52 = New GALVITRO2.LabelNC()
        Me.SplitButton512 = New GALVITRO2.SplitButton()
        Me.HeadingPanel59 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label60 = New GALVITRO2.LabelNC()
        Me.SplitButton61 = New GALVITRO2.SplitButton()
        Me.CheckBox62 = New GALVITRO2.CheckBoxNC()
        Me.HeadingPanel31 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ComboBox58 = New GALVITRO2.ComboBoxNC()
        Me.SpinBox55 = New GALVITRO2.SpinBoxNC()
        Me.Label56 = New GALVITRO2.LabelNC()
        Me.SpinBox502 = New GALVITRO2.SpinBoxNC()
        Me.Label492 = New GALVITRO2.LabelNC()
        Me.ServerAddressLabel = New GALVITRO2.LabelNC()
        Me.SplitButton32 = New GALVITRO2.SplitButton()
        Me.Label332 = New GALVITRO2.LabelNC()
        Me.Label302 = New GALVITRO2.LabelNC()
        Me.SplitButton292 = New GALVITRO2.SplitButton()
        Me.DisplayHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SplitButton342 = New GALVITRO2.SplitButton()
        Me.Label352 = New GALVITRO2.LabelNC()
        Me.ServerAddressBox = New GALVITRO2.TextBoxNC()
        Me.PortLabel = New GALVITRO2.LabelNC()
        Me.AutoSaveCheck = New GALVITRO2.CheckBoxNC()
        Me.ShowToolbarCheck = New GALVITRO2.CheckBoxNC()
        Me.NetworkHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SplitButton36 = New GALVITRO2.SplitButton()
        Me.Label372 = New GALVITRO2.LabelNC()
        Me.CheckBox212 = New GALVITRO2.CheckBoxNC()
        Me.EnableLoggingCheck = New GALVITRO2.CheckBoxNC()
        Me.StartMinimizedCheck = New GALVITRO2.CheckBoxNC()
        Me.GeneralHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Button75 = New GALVITRO2.ButtonNC()
        Me.Button76 = New GALVITRO2.ButtonNC()
        Me.Label45 = New GALVITRO2.LabelNC()
        Me.ComboBox46 = New GALVITRO2.ComboBoxNC()
        Me.Label47 = New GALVITRO2.LabelNC()
        Me.ComboBox482 = New GALVITRO2.ComboBoxNC()
        Me.ConfirmExitCheck = New GALVITRO2.CheckBoxNC()
        Me.DisplayTab = New System.Windows.Forms.TabPage()
        Me.LoggingHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label02 = New GALVITRO2.LabelNC()
        Me.SpinBox032 = New GALVITRO2.SpinBoxNC()
        Me.LoggingLabel = New GALVITRO2.LabelNC()
        Me.TimeoutLabel = New GALVITRO2.LabelNC()
        Me.HistoryLabel = New GALVITRO2.LabelNC()
        Me.RetryLabel = New GALVITRO2.LabelNC()
        Me.ThresholdLabel = New GALVITRO2.LabelNC()
        Me.RetryCountSpinBox = New GALVITRO2.SpinBoxNC()
        Me.PortSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ThresholdSpinBox = New GALVITRO2.SpinBoxNC()
        Me.NotesLabel = New GALVITRO2.LabelNC()
        Me.IntervalLabel = New GALVITRO2.LabelNC()
        Me.NetworkTab = New System.Windows.Forms.TabPage()
        Me.ToolbarHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.MaxHistoryLabel = New GALVITRO2.LabelNC()
        Me.AutoSaveLabel = New GALVITRO2.LabelNC()
        Me.AutoSaveIntervalSpinBox = New GALVITRO2.SpinBoxNC()
        Me.MaxHistorySpinBox = New GALVITRO2.SpinBoxNC()
        Me.ShortcutsHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ThemeLabel = New GALVITRO2.LabelNC()
        Me.LanguageLabel = New GALVITRO2.LabelNC()
        Me.OpacitySpinBox = New GALVITRO2.SpinBoxNC()
        Me.FontSizeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.AppearanceTab = New System.Windows.Forms.TabPage()
        Me.ColorHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.ThemeComboBox = New GALVITRO2.ComboBoxNC()
        Me.ThemeHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.CheckBox20 = New GALVITRO2.CheckBoxNC()
        Me.DarkModeCheck = New GALVITRO2.CheckBoxNC()
        Me.CheckBox63 = New GALVITRO2.CheckBoxNC()
        Me.BackupHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.CheckBox012 = New GALVITRO2.CheckBoxNC()
        Me.AdvancedHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ShowTooltipsCheck = New GALVITRO2.CheckBoxNC()
        Me.HeadingPanel69 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Label72 = New GALVITRO2.LabelNC()
        Me.Label70 = New GALVITRO2.LabelNC()
        Me.ComboBox71 = New GALVITRO2.ComboBoxNC()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.HeadingPanel272 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.CheckBox28 = New GALVITRO2.CheckBoxNC()
        Me.TabPage382 = New System.Windows.Forms.TabPage()
        Me.HeadingPanel392 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Button432 = New GALVITRO2.ButtonNC()
        Me.CheckBox42 = New GALVITRO2.CheckBoxNC()
        Me.Label412 = New GALVITRO2.LabelNC()
        Me.ComboBox402 = New GALVITRO2.ComboBoxNC()
        Me.AdvancedTab = New System.Windows.Forms.TabPage()
        Me.SecurityHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.LayoutPanel052 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button06 = New GALVITRO2.ButtonNC()
        Me.Label072 = New GALVITRO2.LabelNC()
        Me.Label08 = New GALVITRO2.LabelNC()
        Me.Label09 = New GALVITRO2.LabelNC()
        Me.Label10 = New GALVITRO2.LabelNC()
        Me.Label112 = New GALVITRO2.LabelNC()
        Me.Label122 = New GALVITRO2.LabelNC()
        Me.Button13 = New GALVITRO2.ButtonNC()
        Me.Button142 = New GALVITRO2.ButtonNC()
        Me.Button15 = New GALVITRO2.ButtonNC()
        Me.Button16 = New GALVITRO2.ButtonNC()
        Me.Button172 = New GALVITRO2.ButtonNC()
        Me.Label182 = New GALVITRO2.LabelNC()
        Me.Label19 = New GALVITRO2.LabelNC()
        Me.Label222 = New GALVITRO2.LabelNC()
        Me.Button232 = New GALVITRO2.ButtonNC()
        Me.Button242 = New GALVITRO2.ButtonNC()
        Me.Label252 = New GALVITRO2.LabelNC()
        Me.TabPage64 = New System.Windows.Forms.TabPage()
        Me.HeadingPanel65 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Button66 = New GALVITRO2.ButtonNC()
        Me.HeadingPanel67 = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.Button68 = New GALVITRO2.ButtonNC()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.FooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExpandAllItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollapseAllItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RenameItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveUpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDownItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ListAddItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListRemoveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListSortItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListExportItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListImportItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListSelectAllItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListClearItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.OptionsTabs.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.HeadingPanel442.SuspendLayout()
        Me.HeadingPanel57.SuspendLayout()
        Me.HeadingPanel59.SuspendLayout()
        Me.HeadingPanel31.SuspendLayout()
        CType(Me.SpinBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBox502, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayHeadingPanel.SuspendLayout()
        Me.NetworkHeadingPanel.SuspendLayout()
        Me.GeneralHeadingPanel.SuspendLayout()
        Me.DisplayTab.SuspendLayout()
        Me.LoggingHeadingPanel.SuspendLayout()
        CType(Me.SpinBox032, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RetryCountSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PortSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThresholdSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NetworkTab.SuspendLayout()
        Me.ToolbarHeadingPanel.SuspendLayout()
        CType(Me.AutoSaveIntervalSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxHistorySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShortcutsHeadingPanel.SuspendLayout()
        CType(Me.OpacitySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontSizeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AppearanceTab.SuspendLayout()
        Me.ColorHeadingPanel.SuspendLayout()
        Me.ThemeHeadingPanel.SuspendLayout()
        Me.BackupHeadingPanel.SuspendLayout()
        Me.AdvancedHeadingPanel.SuspendLayout()
        Me.HeadingPanel69.SuspendLayout()
        Me.TabPage26.SuspendLayout()
        Me.HeadingPanel272.SuspendLayout()
        Me.TabPage382.SuspendLayout()
        Me.HeadingPanel392.SuspendLayout()
        Me.AdvancedTab.SuspendLayout()
        Me.SecurityHeadingPanel.SuspendLayout()
        Me.LayoutPanel052.SuspendLayout()
        Me.TabPage64.SuspendLayout()
        Me.HeadingPanel65.SuspendLayout()
        Me.HeadingPanel67.SuspendLayout()
        Me.FooterBorderPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        Me.ListContextMenu.SuspendLayout()
        Me.SuspendLayout()
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.ButtonPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = StringTable.GetString(3150846)
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 5, 5, 0)
        Me.FormBackPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(4762), NumericConstants.ConstantHashValue(807))
        Me.FormBackPanel.TabIndex = 1
        Me.BlueBorderPanel.Controls.Add(Me.TopPanel)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(5, 5)
        Me.BlueBorderPanel.Name = StringTable.GetString(3150796)
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3182), NumericConstants.ConstantHashValue(555))
        Me.BlueBorderPanel.TabIndex = 2
        Me.TopPanel.AutoScroll = True
        Me.TopPanel.BackColor = System.Drawing.Color.White
        Me.TopPanel.Controls.Add(Me.BottomPanel)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopPanel.Location = New System.Drawing.Point(1, 1)
        Me.TopPanel.Name = StringTable.GetString(3173539)
        Me.TopPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2020), NumericConstants.ConstantHashValue(553))
        Me.TopPanel.TabIndex = 1
        Me.BottomPanel.AutoScroll = True
        Me.BottomPanel.Controls.Add(Me.OptionsTabs)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomPanel.Name = StringTable.GetString(3173504)
        Me.BottomPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.BottomPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2020), NumericConstants.ConstantHashValue(553))
        Me.BottomPanel.TabIndex = 0
        Me.OptionsTabs.Controls.Add(Me.GeneralTab)
        Me.OptionsTabs.Controls.Add(Me.DisplayTab)
        Me.OptionsTabs.Controls.Add(Me.NetworkTab)
        Me.OptionsTabs.Controls.Add(Me.AppearanceTab)
        Me.OptionsTabs.Controls.Add(Me.TabPage26)
        Me.OptionsTabs.Controls.Add(Me.TabPage382)
        Me.OptionsTabs.Controls.Add(Me.AdvancedTab)
        Me.OptionsTabs.Controls.Add(Me.TabPage64)
        Me.OptionsTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsTabs.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.OptionsTabs.Multiline = True
        Me.OptionsTabs.Name = StringTable.GetString(3173672)
        Me.OptionsTabs.SelectedIndex = 0
        Me.OptionsTabs.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(675), NumericConstants.ConstantHashValue(4562))
        Me.OptionsTabs.TabIndex = 0
        Me.GeneralTab.Controls.Add(Me.HeadingPanel442)
        Me.GeneralTab.Controls.Add(Me.HeadingPanel57)
        Me.GeneralTab.Controls.Add(Me.HeadingPanel59)
        Me.GeneralTab.Controls.Add(Me.HeadingPanel31)
        Me.GeneralTab.Controls.Add(Me.DisplayHeadingPanel)
        Me.GeneralTab.Controls.Add(Me.NetworkHeadingPanel)
        Me.GeneralTab.Controls.Add(Me.GeneralHeadingPanel)
        Me.GeneralTab.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.GeneralTab.Name = StringTable.GetString(3173771)
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.GeneralTab.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Text = StringTable.GetString(3201179)
        Me.GeneralTab.UseVisualStyleBackColor = True
        Me.HeadingPanel442.AutoSize = True
        Me.HeadingPanel442.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel442.Controls.Add(Me.CheckBox042)
        Me.HeadingPanel442.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel442.LabelText = StringTable.GetString(3201342)
        Me.HeadingPanel442.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(1182))
        Me.HeadingPanel442.Name = StringTable.GetString(3201373)
        Me.HeadingPanel442.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(648))
        Me.HeadingPanel442.TabIndex = 7
        Me.CheckBox042.AutoSize = True
        Me.CheckBox042.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(30))
        Me.CheckBox042.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(48))
        Me.CheckBox042.Name = StringTable.GetString(3201432)
        Me.CheckBox042.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(519), NumericConstants.ConstantHashValue(65))
        Me.CheckBox042.TabIndex = 6
        Me.CheckBox042.Tag = StringTable.GetString(3201503)
        Me.CheckBox042.Text = StringTable.GetString(3201649)
        Me.CheckBox042.UseVisualStyleBackColor = True
        Me.HeadingPanel57.AutoSize = True
        Me.HeadingPanel57.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel57.Controls.Add(Me.Label73)
        Me.HeadingPanel57.Controls.Add(Me.ComboBox74)
        Me.HeadingPanel57.Controls.Add(Me.ComboBox532)
        Me.HeadingPanel57.Controls.Add(Me.Label54)
        Me.HeadingPanel57.Controls.Add(Me.Label52)
        Me.HeadingPanel57.Controls.Add(Me.SplitButton512)
        Me.HeadingPanel57.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel57.LabelText = StringTable.GetString(3201702)
        Me.HeadingPanel57.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(3442))
        Me.HeadingPanel57.Name = StringTable.GetString(3201738)
        Me.HeadingPanel57.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(47))
        Me.HeadingPanel57.TabIndex = 6
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(206))
        Me.Label73.Margin = New System.Windows.Forms.Padding(5)
        Me.Label73.Name = StringTable.GetString(3200010)
        Me.Label73.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(96), NumericConstants.ConstantHashValue(26))
        Me.Label73.TabIndex = NumericConstants.ConstantHashValue(2628)
        Me.Label73.Text = StringTable.GetString(3220445)
        Me.ComboBox74.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox74.FormattingEnabled = True
        Me.ComboBox74.Items.AddRange(New Object() {StringTable.GetString(3115700), StringTable.GetString(3121145)})
        Me.ComboBox74.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(212), NumericConstants.ConstantHashValue(170))
        Me.ComboBox74.Margin = New System.Windows.Forms.Padding(5, 5, 0, NumericConstants.ConstantHashValue(67))
        Me.ComboBox74.Name = StringTable.GetString(3226991)
        Me.ComboBox74.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(35), NumericConstants.ConstantHashValue(87))
        Me.ComboBox74.TabIndex = 2
        Me.ComboBox74.Tag = StringTable.GetString(3227177)
        Me.ComboBox532.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox532.FormattingEnabled = True
        Me.ComboBox532.Items.AddRange(New Object() {StringTable.GetString(3115700), StringTable.GetString(3121145)})
        Me.ComboBox532.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(212), NumericConstants.ConstantHashValue(30))
        Me.ComboBox532.Margin = New System.Windows.Forms.Padding(5, 5, 0, NumericConstants.ConstantHashValue(48))
        Me.ComboBox532.Name = StringTable.GetString(3225617)
        Me.ComboBox532.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(169), NumericConstants.ConstantHashValue(87))
        Me.ComboBox532.TabIndex = 1
        Me.ComboBox532.Tag = StringTable.GetString(3225717)
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(9))
        Me.Label54.Margin = New System.Windows.Forms.Padding(5)
        Me.Label54.Name = StringTable.GetString(3225664)
        Me.Label54.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(26))
        Me.Label54.TabIndex = NumericConstants.ConstantHashValue(1985)
        Me.Label54.Text = StringTable.GetString(3136819)
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(2451), NumericConstants.ConstantHashValue(23))
        Me.Label52.Margin = New System.Windows.Forms.Padding(5)
        Me.Label52.Name = StringTable.GetString(3136885)
        Me.Label52.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(26))
        Me.Label52.TabIndex = NumericConstants.ConstantHashValue(2628)
        Me.Label52.Text = StringTable.GetString(3137249)
        Me.SplitButton512.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitButton512.AnimationSpeed = 0
        Me.SplitButton512.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.SplitButton512.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.SplitButton512.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.SplitButton512.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.SplitButton512.ColumnCount = 9
        Me.SplitButton512.CustomButtonShow = True
        Me.SplitButton512.CustomButtonText = StringTable.GetString(3123166)
        Me.SplitButton512.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3278), NumericConstants.ConstantHashValue(30))
        Me.SplitButton512.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitButton512.Name = StringTable.GetString(3137335)
        Me.SplitButton512.popupHelper = Nothing
        Me.SplitButton512.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.SplitButton512.TabIndex = 3
        Me.SplitButton512.Tag = StringTable.GetString(3135987)
        Me.SplitButton512.UseVisualStyleBackColor = True
        Me.HeadingPanel59.AutoSize = True
        Me.HeadingPanel59.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel59.Controls.Add(Me.Label60)
        Me.HeadingPanel59.Controls.Add(Me.SplitButton61)
        Me.HeadingPanel59.Controls.Add(Me.CheckBox62)
        Me.HeadingPanel59.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel59.LabelText = StringTable.GetString(3135981)
        Me.HeadingPanel59.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(3214))
        Me.HeadingPanel59.Name = StringTable.GetString(3136119)
        Me.HeadingPanel59.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(279))
        Me.HeadingPanel59.TabIndex = 5
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(576), NumericConstants.ConstantHashValue(23))
        Me.Label60.Margin = New System.Windows.Forms.Padding(5)
        Me.Label60.Name = StringTable.GetString(3155575)
        Me.Label60.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(212), NumericConstants.ConstantHashValue(26))
        Me.Label60.TabIndex = NumericConstants.ConstantHashValue(2628)
        Me.Label60.Text = StringTable.GetString(3154183)
        Me.SplitButton61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitButton61.AnimationSpeed = 0
        Me.SplitButton61.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.SplitButton61.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.SplitButton61.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.SplitButton61.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.SplitButton61.ColumnCount = 9
        Me.SplitButton61.CustomButtonShow = True
        Me.SplitButton61.CustomButtonText = StringTable.GetString(3123166)
        Me.SplitButton61.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3278), NumericConstants.ConstantHashValue(30))
        Me.SplitButton61.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitButton61.Name = StringTable.GetString(3154255)
        Me.SplitButton61.popupHelper = Nothing
        Me.SplitButton61.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.SplitButton61.TabIndex = 2
        Me.SplitButton61.Tag = StringTable.GetString(3154305)
        Me.SplitButton61.UseVisualStyleBackColor = True
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(30))
        Me.CheckBox62.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(67))
        Me.CheckBox62.Name = StringTable.GetString(3170643)
        Me.CheckBox62.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1370), NumericConstants.ConstantHashValue(65))
        Me.CheckBox62.TabIndex = 1
        Me.CheckBox62.Tag = StringTable.GetString(3170697)
        Me.CheckBox62.Text = StringTable.GetString(3171314)
        Me.CheckBox62.UseVisualStyleBackColor = True
        Me.HeadingPanel31.AutoSize = True
        Me.HeadingPanel31.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel31.Controls.Add(Me.ComboBox58)
        Me.HeadingPanel31.Controls.Add(Me.SpinBox55)
        Me.HeadingPanel31.Controls.Add(Me.Label56)
        Me.HeadingPanel31.Controls.Add(Me.SpinBox502)
        Me.HeadingPanel31.Controls.Add(Me.Label492)
        Me.HeadingPanel31.Controls.Add(Me.ServerAddressLabel)
        Me.HeadingPanel31.Controls.Add(Me.SplitButton32)
        Me.HeadingPanel31.Controls.Add(Me.Label332)
        Me.HeadingPanel31.Controls.Add(Me.Label302)
        Me.HeadingPanel31.Controls.Add(Me.SplitButton292)
        Me.HeadingPanel31.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel31.LabelText = StringTable.GetString(3177534)
        Me.HeadingPanel31.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(126))
        Me.HeadingPanel31.Name = StringTable.GetString(3177646)
        Me.HeadingPanel31.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(303))
        Me.HeadingPanel31.TabIndex = 4
        Me.ComboBox58.DropDownHeight = NumericConstants.ConstantHashValue(3198)
        Me.ComboBox58.FormattingEnabled = True
        Me.ComboBox58.IntegralHeight = False
        Me.ComboBox58.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(190), NumericConstants.ConstantHashValue(30))
        Me.ComboBox58.Name = StringTable.GetString(3177680)
        Me.ComboBox58.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(353), NumericConstants.ConstantHashValue(87))
        Me.ComboBox58.TabIndex = 1
        Me.ComboBox58.Tag = StringTable.GetString(3177784)
        Me.ComboBox58.Text = StringTable.GetString(3177789)
        Me.SpinBox55.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(190), NumericConstants.ConstantHashValue(170))
        Me.SpinBox55.Margin = New System.Windows.Forms.Padding(5, 5, 5, NumericConstants.ConstantHashValue(67))
        Me.SpinBox55.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(96), 0, 0, 0})
        Me.SpinBox55.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinBox55.Name = StringTable.GetString(3177783)
        Me.SpinBox55.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(118), NumericConstants.ConstantHashValue(87))
        Me.SpinBox55.TabIndex = 2
        Me.SpinBox55.Tag = StringTable.GetString(3177755)
        Me.SpinBox55.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4), 0, 0, 0})
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(101))
        Me.Label56.Margin = New System.Windows.Forms.Padding(5)
        Me.Label56.Name = StringTable.GetString(3177838)
        Me.Label56.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(816), NumericConstants.ConstantHashValue(26))
        Me.Label56.TabIndex = NumericConstants.ConstantHashValue(1795)
        Me.Label56.Text = StringTable.GetString(3177890)
        Me.SpinBox502.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(190), NumericConstants.ConstantHashValue(204))
        Me.SpinBox502.Margin = New System.Windows.Forms.Padding(5, 5, 5, NumericConstants.ConstantHashValue(67))
        Me.SpinBox502.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(96), 0, 0, 0})
        Me.SpinBox502.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.SpinBox502.Name = StringTable.GetString(3177947)
        Me.SpinBox502.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(118), NumericConstants.ConstantHashValue(87))
        Me.SpinBox502.TabIndex = 3
        Me.SpinBox502.Tag = StringTable.GetString(3178180)
        Me.SpinBox502.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.Label492.AutoSize = True
        Me.Label492.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(164))
        Me.Label492.Margin = New System.Windows.Forms.Padding(5)
        Me.Label492.Name = StringTable.GetString(3178462)
        Me.Label492.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(135), NumericConstants.ConstantHashValue(26))
        Me.Label492.TabIndex = NumericConstants.ConstantHashValue(2628)
        Me.Label492.Text = StringTable.GetString(3158973)
        Me.ServerAddressLabel.AutoSize = True
        Me.ServerAddressLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(9))
        Me.ServerAddressLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ServerAddressLabel.Name = StringTable.GetString(3149047)
        Me.ServerAddressLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(810), NumericConstants.ConstantHashValue(26))
        Me.ServerAddressLabel.TabIndex = NumericConstants.ConstantHashValue(1725)
        Me.ServerAddressLabel.Text = StringTable.GetString(3149008)
        Me.SplitButton32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitButton32.AnimationSpeed = 0
        Me.SplitButton32.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.SplitButton32.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.SplitButton32.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.SplitButton32.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.SplitButton32.ColumnCount = 9
        Me.SplitButton32.CustomButtonShow = True
        Me.SplitButton32.CustomButtonText = StringTable.GetString(3123166)
        Me.SplitButton32.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3278), NumericConstants.ConstantHashValue(30))
        Me.SplitButton32.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitButton32.Name = StringTable.GetString(3149088)
        Me.SplitButton32.popupHelper = Nothing
        Me.SplitButton32.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.SplitButton32.TabIndex = 4
        Me.SplitButton32.Tag = StringTable.GetString(3149278)
        Me.SplitButton32.UseVisualStyleBackColor = True
        Me.Label332.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label332.AutoSize = True
        Me.Label332.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3274), NumericConstants.ConstantHashValue(23))
        Me.Label332.Margin = New System.Windows.Forms.Padding(5)
        Me.Label332.Name = StringTable.GetString(3149261)
        Me.Label332.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(26))
        Me.Label332.TabIndex = NumericConstants.ConstantHashValue(174)
        Me.Label332.Text = StringTable.GetString(3149314)
        Me.Label302.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(945), NumericConstants.ConstantHashValue(1358))
        Me.Label302.Margin = New System.Windows.Forms.Padding(5)
        Me.Label302.Name = StringTable.GetString(3149419)
        Me.Label302.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(93), NumericConstants.ConstantHashValue(26))
        Me.Label302.TabIndex = NumericConstants.ConstantHashValue(4534)
        Me.Label302.Text = StringTable.GetString(3149384)
        Me.SplitButton292.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitButton292.AnimationSpeed = 0
        Me.SplitButton292.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.SplitButton292.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.SplitButton292.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.SplitButton292.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.SplitButton292.ColumnCount = 9
        Me.SplitButton292.CustomButtonShow = True
        Me.SplitButton292.CustomButtonText = StringTable.GetString(3123166)
        Me.SplitButton292.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3278), NumericConstants.ConstantHashValue(279))
        Me.SplitButton292.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitButton292.Name = StringTable.GetString(3149666)
        Me.SplitButton292.popupHelper = Nothing
        Me.SplitButton292.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.SplitButton292.TabIndex = 5
        Me.SplitButton292.Tag = StringTable.GetString(3149765)
        Me.SplitButton292.UseVisualStyleBackColor = True
        Me.DisplayHeadingPanel.AutoSize = True
        Me.DisplayHeadingPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DisplayHeadingPanel.Controls.Add(Me.SplitButton342)
        Me.DisplayHeadingPanel.Controls.Add(Me.Label352)
        Me.DisplayHeadingPanel.Controls.Add(Me.ServerAddressBox)
        Me.DisplayHeadingPanel.Controls.Add(Me.PortLabel)
        Me.DisplayHeadingPanel.Controls.Add(Me.AutoSaveCheck)
        Me.DisplayHeadingPanel.Controls.Add(Me.ShowToolbarCheck)
        Me.DisplayHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DisplayHeadingPanel.LabelText = StringTable.GetString(3123111)
        Me.DisplayHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(743))
        Me.DisplayHeadingPanel.Name = StringTable.GetString(3123095)
        Me.DisplayHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(37))
        Me.DisplayHeadingPanel.TabIndex = 3
        Me.SplitButton342.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitButton342.AnimationSpeed = 0
        Me.SplitButton342.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.SplitButton342.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.SplitButton342.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.SplitButton342.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.SplitButton342.ColumnCount = 9
        Me.SplitButton342.CustomButtonShow = True
        Me.SplitButton342.CustomButtonText = StringTable.GetString(3123166)
        Me.SplitButton342.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3278), NumericConstants.ConstantHashValue(1358))
        Me.SplitButton342.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitButton342.Name = StringTable.GetString(3123137)
        Me.SplitButton342.popupHelper = Nothing
        Me.SplitButton342.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.SplitButton342.TabIndex = 4
        Me.SplitButton342.Tag = StringTable.GetString(3121263)
        Me.SplitButton342.UseVisualStyleBackColor = True
        Me.Label352.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label352.AutoSize = True
        Me.Label352.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(572), NumericConstants.ConstantHashValue(166))
        Me.Label352.Margin = New System.Windows.Forms.Padding(5)
        Me.Label352.Name = StringTable.GetString(3121241)
        Me.Label352.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(767), NumericConstants.ConstantHashValue(26))
        Me.Label352.TabIndex = NumericConstants.ConstantHashValue(1731)
        Me.Label352.Text = StringTable.GetString(3121239)
        Me.ServerAddressBox.Anchor = CType(NumericConstants.ConstantHashValue(48), System.Windows.Forms.AnchorStyles)
        Me.ServerAddressBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(109))
        Me.ServerAddressBox.Name = StringTable.GetString(3121312)
        Me.ServerAddressBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3311), NumericConstants.ConstantHashValue(87))
        Me.ServerAddressBox.TabIndex = 1
        Me.ServerAddressBox.Tag = StringTable.GetString(3121289)
        Me.PortLabel.AutoSize = True
        Me.PortLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(458))
        Me.PortLabel.Name = StringTable.GetString(3127581)
        Me.PortLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2043), NumericConstants.ConstantHashValue(26))
        Me.PortLabel.TabIndex = NumericConstants.ConstantHashValue(1724)
        Me.PortLabel.Text = StringTable.GetString(3127562)
        Me.AutoSaveCheck.AutoSize = True
        Me.AutoSaveCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(249))
        Me.AutoSaveCheck.Name = StringTable.GetString(3127642)
        Me.AutoSaveCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(80), NumericConstants.ConstantHashValue(65))
        Me.AutoSaveCheck.TabIndex = 2
        Me.AutoSaveCheck.Tag = StringTable.GetString(3127628)
        Me.AutoSaveCheck.Text = StringTable.GetString(3127739)
        Me.AutoSaveCheck.UseVisualStyleBackColor = True
        Me.ShowToolbarCheck.AutoSize = True
        Me.ShowToolbarCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(149))
        Me.ShowToolbarCheck.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(67))
        Me.ShowToolbarCheck.Name = StringTable.GetString(3127697)
        Me.ShowToolbarCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(54), NumericConstants.ConstantHashValue(65))
        Me.ShowToolbarCheck.TabIndex = 3
        Me.ShowToolbarCheck.Tag = StringTable.GetString(3127800)
        Me.ShowToolbarCheck.Text = StringTable.GetString(3127804)
        Me.ShowToolbarCheck.UseVisualStyleBackColor = True
        Me.NetworkHeadingPanel.AutoSize = True
        Me.NetworkHeadingPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.NetworkHeadingPanel.Controls.Add(Me.SplitButton36)
        Me.NetworkHeadingPanel.Controls.Add(Me.Label372)
        Me.NetworkHeadingPanel.Controls.Add(Me.CheckBox212)
        Me.NetworkHeadingPanel.Controls.Add(Me.EnableLoggingCheck)
        Me.NetworkHeadingPanel.Controls.Add(Me.StartMinimizedCheck)
        Me.NetworkHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.NetworkHeadingPanel.LabelText = StringTable.GetString(3148420)
        Me.NetworkHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(39))
        Me.NetworkHeadingPanel.Name = StringTable.GetString(3153586)
        Me.NetworkHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(204))
        Me.NetworkHeadingPanel.TabIndex = 2
        Me.SplitButton36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitButton36.AnimationSpeed = 0
        Me.SplitButton36.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.SplitButton36.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.SplitButton36.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.SplitButton36.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.SplitButton36.ColumnCount = 9
        Me.SplitButton36.CustomButtonShow = True
        Me.SplitButton36.CustomButtonText = StringTable.GetString(3123166)
        Me.SplitButton36.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3278), NumericConstants.ConstantHashValue(30))
        Me.SplitButton36.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitButton36.Name = StringTable.GetString(3153767)
        Me.SplitButton36.popupHelper = Nothing
        Me.SplitButton36.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.SplitButton36.TabIndex = 4
        Me.SplitButton36.Tag = StringTable.GetString(3153895)
        Me.SplitButton36.UseVisualStyleBackColor = True
        Me.Label372.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label372.AutoSize = True
        Me.Label372.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(812), NumericConstants.ConstantHashValue(23))
        Me.Label372.Margin = New System.Windows.Forms.Padding(5)
        Me.Label372.Name = StringTable.GetString(3151981)
        Me.Label372.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(821), NumericConstants.ConstantHashValue(26))
        Me.Label372.TabIndex = NumericConstants.ConstantHashValue(174)
        Me.Label372.Text = StringTable.GetString(3151959)
        Me.CheckBox212.AutoSize = True
        Me.CheckBox212.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(30))
        Me.CheckBox212.Name = StringTable.GetString(3152034)
        Me.CheckBox212.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(817), NumericConstants.ConstantHashValue(65))
        Me.CheckBox212.TabIndex = 1
        Me.CheckBox212.Tag = StringTable.GetString(3152125)
        Me.CheckBox212.Text = StringTable.GetString(3149992)
        Me.CheckBox212.UseVisualStyleBackColor = True
        Me.EnableLoggingCheck.AutoSize = True
        Me.EnableLoggingCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(729), NumericConstants.ConstantHashValue(30))
        Me.EnableLoggingCheck.Name = StringTable.GetString(3149967)
        Me.EnableLoggingCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1146), NumericConstants.ConstantHashValue(65))
        Me.EnableLoggingCheck.TabIndex = 3
        Me.EnableLoggingCheck.Tag = StringTable.GetString(3150040)
        Me.EnableLoggingCheck.Text = StringTable.GetString(3150029)
        Me.EnableLoggingCheck.UseVisualStyleBackColor = True
        Me.StartMinimizedCheck.AutoSize = True
        Me.StartMinimizedCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(33))
        Me.StartMinimizedCheck.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(67))
        Me.StartMinimizedCheck.Name = StringTable.GetString(3150120)
        Me.StartMinimizedCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(525), NumericConstants.ConstantHashValue(65))
        Me.StartMinimizedCheck.TabIndex = 2
        Me.StartMinimizedCheck.Tag = StringTable.GetString(3150190)
        Me.StartMinimizedCheck.Text = StringTable.GetString(3150737)
        Me.StartMinimizedCheck.UseVisualStyleBackColor = True
        Me.GeneralHeadingPanel.AutoSize = True
        Me.GeneralHeadingPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GeneralHeadingPanel.Controls.Add(Me.Button75)
        Me.GeneralHeadingPanel.Controls.Add(Me.Button76)
        Me.GeneralHeadingPanel.Controls.Add(Me.Label45)
        Me.GeneralHeadingPanel.Controls.Add(Me.ComboBox46)
        Me.GeneralHeadingPanel.Controls.Add(Me.Label47)
        Me.GeneralHeadingPanel.Controls.Add(Me.ComboBox482)
        Me.GeneralHeadingPanel.Controls.Add(Me.ConfirmExitCheck)
        Me.GeneralHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.GeneralHeadingPanel.LabelText = StringTable.GetString(3226111)
        Me.GeneralHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.GeneralHeadingPanel.Name = StringTable.GetString(3224990)
        Me.GeneralHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(335))
        Me.GeneralHeadingPanel.TabIndex = 1
        Me.Button75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button75.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(2358), NumericConstants.ConstantHashValue(91))
        Me.Button75.Name = StringTable.GetString(3225397)
        Me.Button75.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(158), NumericConstants.ConstantHashValue(107))
        Me.Button75.TabIndex = 6
        Me.Button75.Tag = StringTable.GetString(3225470)
        Me.Button75.Text = StringTable.GetString(3225509)
        Me.Button75.UseVisualStyleBackColor = True
        Me.Button76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button76.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(2358), NumericConstants.ConstantHashValue(458))
        Me.Button76.Name = StringTable.GetString(3212693)
        Me.Button76.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(158), NumericConstants.ConstantHashValue(107))
        Me.Button76.TabIndex = 5
        Me.Button76.Tag = StringTable.GetString(3218062)
        Me.Button76.Text = StringTable.GetString(3218165)
        Me.Button76.UseVisualStyleBackColor = True
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(9))
        Me.Label45.Margin = New System.Windows.Forms.Padding(5)
        Me.Label45.Name = StringTable.GetString(3218196)
        Me.Label45.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(214), NumericConstants.ConstantHashValue(26))
        Me.Label45.TabIndex = NumericConstants.ConstantHashValue(2065)
        Me.Label45.Text = StringTable.GetString(3218268)
        Me.ComboBox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Items.AddRange(New Object() {StringTable.GetString(3115700), StringTable.GetString(3121145)})
        Me.ComboBox46.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(335), NumericConstants.ConstantHashValue(170))
        Me.ComboBox46.Margin = New System.Windows.Forms.Padding(5, 5, 0, NumericConstants.ConstantHashValue(67))
        Me.ComboBox46.Name = StringTable.GetString(3218366)
        Me.ComboBox46.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(47), NumericConstants.ConstantHashValue(87))
        Me.ComboBox46.TabIndex = 2
        Me.ComboBox46.Tag = StringTable.GetString(3218397)
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(206))
        Me.Label47.Margin = New System.Windows.Forms.Padding(5)
        Me.Label47.Name = StringTable.GetString(3216461)
        Me.Label47.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(816), NumericConstants.ConstantHashValue(26))
        Me.Label47.TabIndex = NumericConstants.ConstantHashValue(1694)
        Me.Label47.Text = StringTable.GetString(3238599)
        Me.ComboBox482.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox482.FormattingEnabled = True
        Me.ComboBox482.Items.AddRange(New Object() {StringTable.GetString(3115700), StringTable.GetString(3121145)})
        Me.ComboBox482.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(335), NumericConstants.ConstantHashValue(30))
        Me.ComboBox482.Margin = New System.Windows.Forms.Padding(5, 5, 0, NumericConstants.ConstantHashValue(67))
        Me.ComboBox482.Name = StringTable.GetString(3238855)
        Me.ComboBox482.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2038), NumericConstants.ConstantHashValue(87))
        Me.ComboBox482.TabIndex = 1
        Me.ComboBox482.Tag = StringTable.GetString(3236890)
        Me.ConfirmExitCheck.AutoSize = True
        Me.ConfirmExitCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(45))
        Me.ConfirmExitCheck.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(67))
        Me.ConfirmExitCheck.Name = StringTable.GetString(3237054)
        Me.ConfirmExitCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(39), NumericConstants.ConstantHashValue(65))
        Me.ConfirmExitCheck.TabIndex = 4
        Me.ConfirmExitCheck.Tag = StringTable.GetString(3237087)
        Me.ConfirmExitCheck.Text = StringTable.GetString(3195683)
        Me.ConfirmExitCheck.UseVisualStyleBackColor = True
        Me.DisplayTab.Controls.Add(Me.LoggingHeadingPanel)
        Me.DisplayTab.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.DisplayTab.Name = StringTable.GetString(3195654)
        Me.DisplayTab.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.DisplayTab.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.DisplayTab.TabIndex = 1
        Me.DisplayTab.Text = StringTable.GetString(3195775)
        Me.DisplayTab.UseVisualStyleBackColor = True
        Me.LoggingHeadingPanel.Controls.Add(Me.Label02)
        Me.LoggingHeadingPanel.Controls.Add(Me.SpinBox032)
        Me.LoggingHeadingPanel.Controls.Add(Me.LoggingLabel)
        Me.LoggingHeadingPanel.Controls.Add(Me.TimeoutLabel)
        Me.LoggingHeadingPanel.Controls.Add(Me.HistoryLabel)
        Me.LoggingHeadingPanel.Controls.Add(Me.RetryLabel)
        Me.LoggingHeadingPanel.Controls.Add(Me.ThresholdLabel)
        Me.LoggingHeadingPanel.Controls.Add(Me.RetryCountSpinBox)
        Me.LoggingHeadingPanel.Controls.Add(Me.PortSpinBox)
        Me.LoggingHeadingPanel.Controls.Add(Me.ThresholdSpinBox)
        Me.LoggingHeadingPanel.Controls.Add(Me.NotesLabel)
        Me.LoggingHeadingPanel.Controls.Add(Me.IntervalLabel)
        Me.LoggingHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LoggingHeadingPanel.LabelText = StringTable.GetString(3202282)
        Me.LoggingHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.LoggingHeadingPanel.Name = StringTable.GetString(3202427)
        Me.LoggingHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(1067))
        Me.LoggingHeadingPanel.TabIndex = NumericConstants.ConstantHashValue(1702)
        Me.Label02.AutoSize = True
        Me.Label02.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(523))
        Me.Label02.Margin = New System.Windows.Forms.Padding(5)
        Me.Label02.Name = StringTable.GetString(3202670)
        Me.Label02.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1302), NumericConstants.ConstantHashValue(26))
        Me.Label02.TabIndex = NumericConstants.ConstantHashValue(1704)
        Me.Label02.Text = StringTable.GetString(3202749)
        Me.SpinBox032.Increment = New Decimal(New Integer() {NumericConstants.ConstantHashValue(149), 0, 0, 0})
        Me.SpinBox032.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(296), NumericConstants.ConstantHashValue(190))
        Me.SpinBox032.Margin = New System.Windows.Forms.Padding(5)
        Me.SpinBox032.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4763), 0, 0, 0})
        Me.SpinBox032.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinBox032.Name = StringTable.GetString(3202813)
        Me.SpinBox032.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(45), NumericConstants.ConstantHashValue(87))
        Me.SpinBox032.TabIndex = 3
        Me.SpinBox032.Tag = StringTable.GetString(3202848)
        Me.SpinBox032.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(29), 0, 0, 0})
        Me.LoggingLabel.AutoSize = True
        Me.LoggingLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1517), NumericConstants.ConstantHashValue(209))
        Me.LoggingLabel.Name = StringTable.GetString(3202853)
        Me.LoggingLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(141), NumericConstants.ConstantHashValue(26))
        Me.LoggingLabel.TabIndex = NumericConstants.ConstantHashValue(1703)
        Me.LoggingLabel.Text = StringTable.GetString(3202982)
        Me.TimeoutLabel.AutoSize = True
        Me.TimeoutLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(114))
        Me.TimeoutLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.TimeoutLabel.Name = StringTable.GetString(3201072)
        Me.TimeoutLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(335), NumericConstants.ConstantHashValue(26))
        Me.TimeoutLabel.TabIndex = NumericConstants.ConstantHashValue(1735)
        Me.TimeoutLabel.Text = StringTable.GetString(3201140)
        Me.HistoryLabel.AutoSize = True
        Me.HistoryLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1517), NumericConstants.ConstantHashValue(114))
        Me.HistoryLabel.Name = StringTable.GetString(3201115)
        Me.HistoryLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(141), NumericConstants.ConstantHashValue(26))
        Me.HistoryLabel.TabIndex = NumericConstants.ConstantHashValue(1702)
        Me.HistoryLabel.Text = StringTable.GetString(3202982)
        Me.RetryLabel.AutoSize = True
        Me.RetryLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(681))
        Me.RetryLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.RetryLabel.Name = StringTable.GetString(3064487)
        Me.RetryLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(190), NumericConstants.ConstantHashValue(26))
        Me.RetryLabel.TabIndex = NumericConstants.ConstantHashValue(3243)
        Me.RetryLabel.Text = StringTable.GetString(3064747)
        Me.ThresholdLabel.AutoSize = True
        Me.ThresholdLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(209))
        Me.ThresholdLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ThresholdLabel.Name = StringTable.GetString(3091211)
        Me.ThresholdLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(220), NumericConstants.ConstantHashValue(26))
        Me.ThresholdLabel.TabIndex = NumericConstants.ConstantHashValue(3235)
        Me.ThresholdLabel.Text = StringTable.GetString(3064488)
        Me.RetryCountSpinBox.Increment = New Decimal(New Integer() {NumericConstants.ConstantHashValue(2449), 0, 0, 0})
        Me.RetryCountSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(54), NumericConstants.ConstantHashValue(191))
        Me.RetryCountSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.RetryCountSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4764), 0, 0, 0})
        Me.RetryCountSpinBox.Minimum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(149), 0, 0, 0})
        Me.RetryCountSpinBox.Name = StringTable.GetString(3091050)
        Me.RetryCountSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(816), NumericConstants.ConstantHashValue(87))
        Me.RetryCountSpinBox.TabIndex = 4
        Me.RetryCountSpinBox.Tag = StringTable.GetString(3091137)
        Me.RetryCountSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(3279), 0, 0, 0})
        Me.PortSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1370), NumericConstants.ConstantHashValue(23))
        Me.PortSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.PortSpinBox.Maximum = New Decimal(New Integer() {5, 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.PortSpinBox.Minimum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(112), 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.PortSpinBox.Name = StringTable.GetString(3071019)
        Me.PortSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(27), NumericConstants.ConstantHashValue(87))
        Me.PortSpinBox.TabIndex = 1
        Me.PortSpinBox.Tag = StringTable.GetString(3091163)
        Me.PortSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(112), 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.ThresholdSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1370), NumericConstants.ConstantHashValue(644))
        Me.ThresholdSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.ThresholdSpinBox.Maximum = New Decimal(New Integer() {5, 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.ThresholdSpinBox.Minimum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(112), 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.ThresholdSpinBox.Name = StringTable.GetString(3091236)
        Me.ThresholdSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(27), NumericConstants.ConstantHashValue(87))
        Me.ThresholdSpinBox.TabIndex = 2
        Me.ThresholdSpinBox.Tag = StringTable.GetString(3064465)
        Me.ThresholdSpinBox.Value = New Decimal(New Integer() {5, 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(106))
        Me.NotesLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(56), NumericConstants.ConstantHashValue(109))
        Me.NotesLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.NotesLabel.Name = StringTable.GetString(3064792)
        Me.NotesLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(648), NumericConstants.ConstantHashValue(86))
        Me.NotesLabel.TabIndex = NumericConstants.ConstantHashValue(3225)
        Me.NotesLabel.Text = StringTable.GetString(3064392)
        Me.IntervalLabel.AutoSize = True
        Me.IntervalLabel.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(106))
        Me.IntervalLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(56), NumericConstants.ConstantHashValue(340))
        Me.IntervalLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.IntervalLabel.Name = StringTable.GetString(3064712)
        Me.IntervalLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(648), NumericConstants.ConstantHashValue(86))
        Me.IntervalLabel.TabIndex = NumericConstants.ConstantHashValue(3234)
        Me.IntervalLabel.Text = StringTable.GetString(3064392)
        Me.NetworkTab.Controls.Add(Me.ToolbarHeadingPanel)
        Me.NetworkTab.Controls.Add(Me.ShortcutsHeadingPanel)
        Me.NetworkTab.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.NetworkTab.Name = StringTable.GetString(3064511)
        Me.NetworkTab.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.NetworkTab.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.NetworkTab.TabIndex = 2
        Me.NetworkTab.Text = StringTable.GetString(3091287)
        Me.NetworkTab.UseVisualStyleBackColor = True
        Me.ToolbarHeadingPanel.Controls.Add(Me.MaxHistoryLabel)
        Me.ToolbarHeadingPanel.Controls.Add(Me.AutoSaveLabel)
        Me.ToolbarHeadingPanel.Controls.Add(Me.AutoSaveIntervalSpinBox)
        Me.ToolbarHeadingPanel.Controls.Add(Me.MaxHistorySpinBox)
        Me.ToolbarHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolbarHeadingPanel.LabelText = StringTable.GetString(3163884)
        Me.ToolbarHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(14))
        Me.ToolbarHeadingPanel.Name = StringTable.GetString(3169571)
        Me.ToolbarHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(17))
        Me.ToolbarHeadingPanel.TabIndex = 2
        Me.MaxHistoryLabel.AutoSize = True
        Me.MaxHistoryLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(23))
        Me.MaxHistoryLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.MaxHistoryLabel.Name = StringTable.GetString(3169684)
        Me.MaxHistoryLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2821), NumericConstants.ConstantHashValue(26))
        Me.MaxHistoryLabel.TabIndex = NumericConstants.ConstantHashValue(31)
        Me.MaxHistoryLabel.Text = StringTable.GetString(3169810)
        Me.AutoSaveLabel.AutoSize = True
        Me.AutoSaveLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(248))
        Me.AutoSaveLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.AutoSaveLabel.Name = StringTable.GetString(3170016)
        Me.AutoSaveLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1290), NumericConstants.ConstantHashValue(26))
        Me.AutoSaveLabel.TabIndex = NumericConstants.ConstantHashValue(48)
        Me.AutoSaveLabel.Text = StringTable.GetString(3170094)
        Me.AutoSaveIntervalSpinBox.Increment = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4), 0, 0, 0})
        Me.AutoSaveIntervalSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(106), NumericConstants.ConstantHashValue(92))
        Me.AutoSaveIntervalSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.AutoSaveIntervalSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4677), 0, 0, 0})
        Me.AutoSaveIntervalSpinBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutoSaveIntervalSpinBox.Name = StringTable.GetString(3166644)
        Me.AutoSaveIntervalSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(76), NumericConstants.ConstantHashValue(87))
        Me.AutoSaveIntervalSpinBox.TabIndex = 4
        Me.AutoSaveIntervalSpinBox.Tag = StringTable.GetString(3127814)
        Me.AutoSaveIntervalSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(149), 0, 0, 0})
        Me.MaxHistorySpinBox.Increment = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4), 0, 0, 0})
        Me.MaxHistorySpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(106), NumericConstants.ConstantHashValue(20))
        Me.MaxHistorySpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.MaxHistorySpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4677), 0, 0, 0})
        Me.MaxHistorySpinBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaxHistorySpinBox.Name = StringTable.GetString(3166748)
        Me.MaxHistorySpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(76), NumericConstants.ConstantHashValue(87))
        Me.MaxHistorySpinBox.TabIndex = 3
        Me.MaxHistorySpinBox.Tag = StringTable.GetString(3127891)
        Me.MaxHistorySpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(149), 0, 0, 0})
        Me.ShortcutsHeadingPanel.Controls.Add(Me.ThemeLabel)
        Me.ShortcutsHeadingPanel.Controls.Add(Me.LanguageLabel)
        Me.ShortcutsHeadingPanel.Controls.Add(Me.OpacitySpinBox)
        Me.ShortcutsHeadingPanel.Controls.Add(Me.FontSizeSpinBox)
        Me.ShortcutsHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ShortcutsHeadingPanel.LabelText = StringTable.GetString(3166799)
        Me.ShortcutsHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.ShortcutsHeadingPanel.Name = StringTable.GetString(3166876)
        Me.ShortcutsHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(816))
        Me.ShortcutsHeadingPanel.TabIndex = 1
        Me.ThemeLabel.AutoSize = True
        Me.ThemeLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(23))
        Me.ThemeLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ThemeLabel.Name = StringTable.GetString(3188902)
        Me.ThemeLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1543), NumericConstants.ConstantHashValue(26))
        Me.ThemeLabel.TabIndex = 7
        Me.ThemeLabel.Text = StringTable.GetString(3189054)
        Me.LanguageLabel.AutoSize = True
        Me.LanguageLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(248))
        Me.LanguageLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.LanguageLabel.Name = StringTable.GetString(3127779)
        Me.LanguageLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(159), NumericConstants.ConstantHashValue(26))
        Me.LanguageLabel.TabIndex = 9
        Me.LanguageLabel.Text = StringTable.GetString(3127755)
        Me.OpacitySpinBox.Increment = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4), 0, 0, 0})
        Me.OpacitySpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(106), NumericConstants.ConstantHashValue(92))
        Me.OpacitySpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.OpacitySpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4677), 0, 0, 0})
        Me.OpacitySpinBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.OpacitySpinBox.Name = StringTable.GetString(3127826)
        Me.OpacitySpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(76), NumericConstants.ConstantHashValue(87))
        Me.OpacitySpinBox.TabIndex = 2
        Me.OpacitySpinBox.Tag = StringTable.GetString(3127814)
        Me.OpacitySpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(149), 0, 0, 0})
        Me.FontSizeSpinBox.Increment = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4), 0, 0, 0})
        Me.FontSizeSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(106), NumericConstants.ConstantHashValue(20))
        Me.FontSizeSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.FontSizeSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(4677), 0, 0, 0})
        Me.FontSizeSpinBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FontSizeSpinBox.Name = StringTable.GetString(3127919)
        Me.FontSizeSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(76), NumericConstants.ConstantHashValue(87))
        Me.FontSizeSpinBox.TabIndex = 1
        Me.FontSizeSpinBox.Tag = StringTable.GetString(3127891)
        Me.FontSizeSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(149), 0, 0, 0})
        Me.AppearanceTab.Controls.Add(Me.ColorHeadingPanel)
        Me.AppearanceTab.Controls.Add(Me.ThemeHeadingPanel)
        Me.AppearanceTab.Controls.Add(Me.BackupHeadingPanel)
        Me.AppearanceTab.Controls.Add(Me.AdvancedHeadingPanel)
        Me.AppearanceTab.Controls.Add(Me.HeadingPanel69)
        Me.AppearanceTab.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.AppearanceTab.Name = StringTable.GetString(3127992)
        Me.AppearanceTab.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.AppearanceTab.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.AppearanceTab.TabIndex = 3
        Me.AppearanceTab.Text = StringTable.GetString(3127974)
        Me.AppearanceTab.UseVisualStyleBackColor = True
        Me.ColorHeadingPanel.Controls.Add(Me.ColorLabel)
        Me.ColorHeadingPanel.Controls.Add(Me.ThemeComboBox)
        Me.ColorHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ColorHeadingPanel.LabelText = StringTable.GetString(3127952)
        Me.ColorHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(144))
        Me.ColorHeadingPanel.Name = StringTable.GetString(3128055)
        Me.ColorHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(1194))
        Me.ColorHeadingPanel.TabIndex = 5
        Me.ColorHeadingPanel.Visible = False
        Me.ColorLabel.AutoSize = True
        Me.ColorLabel.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(23))
        Me.ColorLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ColorLabel.Name = StringTable.GetString(3128110)
        Me.ColorLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(335), NumericConstants.ConstantHashValue(26))
        Me.ColorLabel.TabIndex = 1
        Me.ColorLabel.Text = StringTable.GetString(3128089)
        Me.ThemeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThemeComboBox.FormattingEnabled = True
        Me.ThemeComboBox.Items.AddRange(New Object() {StringTable.GetString(3115700), StringTable.GetString(3121145)})
        Me.ThemeComboBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(472), NumericConstants.ConstantHashValue(19))
        Me.ThemeComboBox.Margin = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.ThemeComboBox.Name = StringTable.GetString(3119210)
        Me.ThemeComboBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(287), NumericConstants.ConstantHashValue(87))
        Me.ThemeComboBox.TabIndex = 1
        Me.ThemeComboBox.Tag = StringTable.GetString(3119259)
        Me.ThemeHeadingPanel.Controls.Add(Me.CheckBox20)
        Me.ThemeHeadingPanel.Controls.Add(Me.DarkModeCheck)
        Me.ThemeHeadingPanel.Controls.Add(Me.CheckBox63)
        Me.ThemeHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ThemeHeadingPanel.LabelText = StringTable.GetString(3065722)
        Me.ThemeHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(282))
        Me.ThemeHeadingPanel.Name = StringTable.GetString(3065772)
        Me.ThemeHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(36))
        Me.ThemeHeadingPanel.TabIndex = 4
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(164))
        Me.CheckBox20.Name = StringTable.GetString(3065730)
        Me.CheckBox20.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1955), NumericConstants.ConstantHashValue(65))
        Me.CheckBox20.TabIndex = 5
        Me.CheckBox20.Tag = StringTable.GetString(3065847)
        Me.CheckBox20.Text = StringTable.GetString(3065825)
        Me.CheckBox20.UseVisualStyleBackColor = True
        Me.DarkModeCheck.AutoSize = True
        Me.DarkModeCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(20))
        Me.DarkModeCheck.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DarkModeCheck.Name = StringTable.GetString(3063869)
        Me.DarkModeCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(559), NumericConstants.ConstantHashValue(65))
        Me.DarkModeCheck.TabIndex = 2
        Me.DarkModeCheck.Tag = StringTable.GetString(3063881)
        Me.DarkModeCheck.Text = StringTable.GetString(3063875)
        Me.DarkModeCheck.UseVisualStyleBackColor = True
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(90))
        Me.CheckBox63.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox63.Name = StringTable.GetString(3064057)
        Me.CheckBox63.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(576), NumericConstants.ConstantHashValue(65))
        Me.CheckBox63.TabIndex = 3
        Me.CheckBox63.Tag = StringTable.GetString(3064026)
        Me.CheckBox63.Text = StringTable.GetString(3064013)
        Me.CheckBox63.UseVisualStyleBackColor = True
        Me.BackupHeadingPanel.Controls.Add(Me.CheckBox012)
        Me.BackupHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BackupHeadingPanel.LabelText = StringTable.GetString(3064158)
        Me.BackupHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(740))
        Me.BackupHeadingPanel.Name = StringTable.GetString(3064255)
        Me.BackupHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(1194))
        Me.BackupHeadingPanel.TabIndex = 3
        Me.CheckBox012.AutoSize = True
        Me.CheckBox012.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(20))
        Me.CheckBox012.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox012.Name = StringTable.GetString(3064221)
        Me.CheckBox012.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(272), NumericConstants.ConstantHashValue(65))
        Me.CheckBox012.TabIndex = 2
        Me.CheckBox012.Tag = StringTable.GetString(3064204)
        Me.CheckBox012.Text = StringTable.GetString(3064193)
        Me.CheckBox012.UseVisualStyleBackColor = True
        Me.AdvancedHeadingPanel.Controls.Add(Me.ShowTooltipsCheck)
        Me.AdvancedHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AdvancedHeadingPanel.LabelText = StringTable.GetString(3064287)
        Me.AdvancedHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(339))
        Me.AdvancedHeadingPanel.Name = StringTable.GetString(3064261)
        Me.AdvancedHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(1194))
        Me.AdvancedHeadingPanel.TabIndex = 2
        Me.ShowTooltipsCheck.AutoSize = True
        Me.ShowTooltipsCheck.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(20))
        Me.ShowTooltipsCheck.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ShowTooltipsCheck.Name = StringTable.GetString(3064367)
        Me.ShowTooltipsCheck.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(813), NumericConstants.ConstantHashValue(65))
        Me.ShowTooltipsCheck.TabIndex = 2
        Me.ShowTooltipsCheck.Tag = StringTable.GetString(3064350)
        Me.ShowTooltipsCheck.Text = StringTable.GetString(3064339)
        Me.ShowTooltipsCheck.UseVisualStyleBackColor = True
        Me.HeadingPanel69.AutoSize = True
        Me.HeadingPanel69.Controls.Add(Me.Label72)
        Me.HeadingPanel69.Controls.Add(Me.Label70)
        Me.HeadingPanel69.Controls.Add(Me.ComboBox71)
        Me.HeadingPanel69.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel69.LabelText = StringTable.GetString(3189163)
        Me.HeadingPanel69.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.HeadingPanel69.Name = StringTable.GetString(3189229)
        Me.HeadingPanel69.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(137))
        Me.HeadingPanel69.TabIndex = 1
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(206), NumericConstants.ConstantHashValue(1358))
        Me.Label72.Margin = New System.Windows.Forms.Padding(0, NumericConstants.ConstantHashValue(4), 5, NumericConstants.ConstantHashValue(88))
        Me.Label72.Name = StringTable.GetString(3189408)
        Me.Label72.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(731), NumericConstants.ConstantHashValue(26))
        Me.Label72.TabIndex = 3
        Me.Label72.Text = StringTable.GetString(3194490)
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(8, NumericConstants.ConstantHashValue(23))
        Me.Label70.Margin = New System.Windows.Forms.Padding(5)
        Me.Label70.Name = StringTable.GetString(3194711)
        Me.Label70.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(118), NumericConstants.ConstantHashValue(26))
        Me.Label70.TabIndex = 1
        Me.Label70.Text = StringTable.GetString(3194812)
        Me.ComboBox71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox71.FormattingEnabled = True
        Me.ComboBox71.Items.AddRange(New Object() {StringTable.GetString(3194827), StringTable.GetString(3192928), StringTable.GetString(3192979), StringTable.GetString(3193059), StringTable.GetString(3193529)})
        Me.ComboBox71.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(91), NumericConstants.ConstantHashValue(19))
        Me.ComboBox71.Margin = New System.Windows.Forms.Padding(5, 5, 0, NumericConstants.ConstantHashValue(4))
        Me.ComboBox71.Name = StringTable.GetString(3193522)
        Me.ComboBox71.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(87))
        Me.ComboBox71.TabIndex = 1
        Me.ComboBox71.Tag = StringTable.GetString(3193485)
        Me.TabPage26.Controls.Add(Me.HeadingPanel272)
        Me.TabPage26.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.TabPage26.Name = StringTable.GetString(3191614)
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.TabPage26.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.TabPage26.TabIndex = 5
        Me.TabPage26.Text = StringTable.GetString(3191622)
        Me.TabPage26.UseVisualStyleBackColor = True
        Me.HeadingPanel272.AutoSize = True
        Me.HeadingPanel272.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel272.Controls.Add(Me.CheckBox28)
        Me.HeadingPanel272.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel272.LabelText = StringTable.GetString(3191721)
        Me.HeadingPanel272.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.HeadingPanel272.Name = StringTable.GetString(3181654)
        Me.HeadingPanel272.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(93))
        Me.HeadingPanel272.TabIndex = 2
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(20))
        Me.CheckBox28.Margin = New System.Windows.Forms.Padding(3, 2, 3, NumericConstants.ConstantHashValue(67))
        Me.CheckBox28.Name = StringTable.GetString(3205292)
        Me.CheckBox28.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(561), NumericConstants.ConstantHashValue(65))
        Me.CheckBox28.TabIndex = 2
        Me.CheckBox28.Tag = StringTable.GetString(3210131)
        Me.CheckBox28.Text = StringTable.GetString(3210201)
        Me.CheckBox28.UseVisualStyleBackColor = True
        Me.TabPage382.Controls.Add(Me.HeadingPanel392)
        Me.TabPage382.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.TabPage382.Name = StringTable.GetString(3195074)
        Me.TabPage382.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.TabPage382.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.TabPage382.TabIndex = 6
        Me.TabPage382.Text = StringTable.GetString(3195428)
        Me.TabPage382.UseVisualStyleBackColor = True
        Me.HeadingPanel392.Controls.Add(Me.Button432)
        Me.HeadingPanel392.Controls.Add(Me.CheckBox42)
        Me.HeadingPanel392.Controls.Add(Me.Label412)
        Me.HeadingPanel392.Controls.Add(Me.ComboBox402)
        Me.HeadingPanel392.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel392.LabelText = StringTable.GetString(3119324)
        Me.HeadingPanel392.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.HeadingPanel392.Name = StringTable.GetString(3119473)
        Me.HeadingPanel392.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(1105))
        Me.HeadingPanel392.TabIndex = 3
        Me.Button432.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button432.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(731), NumericConstants.ConstantHashValue(1146))
        Me.Button432.Name = StringTable.GetString(3119495)
        Me.Button432.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(158), NumericConstants.ConstantHashValue(118))
        Me.Button432.TabIndex = 3
        Me.Button432.Tag = StringTable.GetString(3119648)
        Me.Button432.Text = StringTable.GetString(3119911)
        Me.Button432.UseVisualStyleBackColor = True
        Me.CheckBox42.Anchor = CType(NumericConstants.ConstantHashValue(48), System.Windows.Forms.AnchorStyles)
        Me.CheckBox42.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox42.Checked = True
        Me.CheckBox42.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox42.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3), NumericConstants.ConstantHashValue(20))
        Me.CheckBox42.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.CheckBox42.MinimumSize = New System.Drawing.Size(0, NumericConstants.ConstantHashValue(23))
        Me.CheckBox42.Name = StringTable.GetString(3119980)
        Me.CheckBox42.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3311), NumericConstants.ConstantHashValue(23))
        Me.CheckBox42.TabIndex = 1
        Me.CheckBox42.Tag = StringTable.GetString(3120059)
        Me.CheckBox42.Text = StringTable.GetString(3143882)
        Me.CheckBox42.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox42.UseVisualStyleBackColor = True
        Me.Label412.AutoSize = True
        Me.Label412.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(107), NumericConstants.ConstantHashValue(644))
        Me.Label412.Margin = New System.Windows.Forms.Padding(5)
        Me.Label412.Name = StringTable.GetString(3144099)
        Me.Label412.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(527), NumericConstants.ConstantHashValue(26))
        Me.Label412.TabIndex = 4
        Me.Label412.Text = StringTable.GetString(3144176)
        Me.ComboBox402.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox402.FormattingEnabled = True
        Me.ComboBox402.Items.AddRange(New Object() {StringTable.GetString(3115700), StringTable.GetString(3121145)})
        Me.ComboBox402.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1528), NumericConstants.ConstantHashValue(967))
        Me.ComboBox402.Margin = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.ComboBox402.Name = StringTable.GetString(3144356)
        Me.ComboBox402.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(507), NumericConstants.ConstantHashValue(87))
        Me.ComboBox402.TabIndex = 2
        Me.ComboBox402.Tag = StringTable.GetString(3144434)
        Me.AdvancedTab.Controls.Add(Me.SecurityHeadingPanel)
        Me.AdvancedTab.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.AdvancedTab.Name = StringTable.GetString(3144505)
        Me.AdvancedTab.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.AdvancedTab.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.AdvancedTab.TabIndex = 4
        Me.AdvancedTab.Text = StringTable.GetString(3132661)
        Me.AdvancedTab.UseVisualStyleBackColor = True
        Me.SecurityHeadingPanel.Controls.Add(Me.LayoutPanel052)
        Me.SecurityHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SecurityHeadingPanel.LabelText = StringTable.GetString(3132786)
        Me.SecurityHeadingPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.SecurityHeadingPanel.Name = StringTable.GetString(3136671)
        Me.SecurityHeadingPanel.Padding = New System.Windows.Forms.Padding(8, NumericConstants.ConstantHashValue(4), 0, 0)
        Me.SecurityHeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(451))
        Me.SecurityHeadingPanel.TabIndex = 4
        Me.LayoutPanel052.AutoSize = True
        Me.LayoutPanel052.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.LayoutPanel052.ColumnCount = 3
        Me.LayoutPanel052.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, NumericConstants.FloatValue(9)))
        Me.LayoutPanel052.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.LayoutPanel052.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.LayoutPanel052.Controls.Add(Me.Button06, 0, 7)
        Me.LayoutPanel052.Controls.Add(Me.Label072, 0, 0)
        Me.LayoutPanel052.Controls.Add(Me.Label08, 0, 6)
        Me.LayoutPanel052.Controls.Add(Me.Label09, 0, 1)
        Me.LayoutPanel052.Controls.Add(Me.Label10, 0, 7)
        Me.LayoutPanel052.Controls.Add(Me.Label112, 0, 4)
        Me.LayoutPanel052.Controls.Add(Me.Label122, 0, 5)
        Me.LayoutPanel052.Controls.Add(Me.Button13, 2, 5)
        Me.LayoutPanel052.Controls.Add(Me.Button142, 1, 5)
        Me.LayoutPanel052.Controls.Add(Me.Button15, 1, 1)
        Me.LayoutPanel052.Controls.Add(Me.Button16, 2, 7)
        Me.LayoutPanel052.Controls.Add(Me.Button172, 1, 3)
        Me.LayoutPanel052.Controls.Add(Me.Label182, 0, 2)
        Me.LayoutPanel052.Controls.Add(Me.Label19, 0, 3)
        Me.LayoutPanel052.Controls.Add(Me.Label222, 0, 8)
        Me.LayoutPanel052.Controls.Add(Me.Button232, 1, 9)
        Me.LayoutPanel052.Controls.Add(Me.Button242, 2, 9)
        Me.LayoutPanel052.Controls.Add(Me.Label252, 0, 9)
        Me.LayoutPanel052.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPanel052.Location = New System.Drawing.Point(9, NumericConstants.ConstantHashValue(102))
        Me.LayoutPanel052.Name = StringTable.GetString(3091388)
        Me.LayoutPanel052.RowCount = NumericConstants.ConstantHashValue(4)
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutPanel052.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3281), NumericConstants.ConstantHashValue(1525))
        Me.LayoutPanel052.TabIndex = 6
        Me.Button06.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(143), NumericConstants.ConstantHashValue(1884))
        Me.Button06.Name = StringTable.GetString(3091337)
        Me.Button06.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button06.TabIndex = 5
        Me.Button06.Tag = StringTable.GetString(3089429)
        Me.Button06.Text = StringTable.GetString(3095860)
        Me.Button06.UseVisualStyleBackColor = True
        Me.Label072.AutoSize = True
        Me.Label072.Location = New System.Drawing.Point(3, 0)
        Me.Label072.Name = StringTable.GetString(3095822)
        Me.Label072.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(104), NumericConstants.ConstantHashValue(26))
        Me.Label072.TabIndex = 4
        Me.Label072.Tag = ""
        Me.Label072.Text = StringTable.GetString(3095987)
        Me.Label08.AutoSize = True
        Me.Label08.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(984))
        Me.Label08.Margin = New System.Windows.Forms.Padding(3, NumericConstants.ConstantHashValue(65), 3, 0)
        Me.Label08.Name = StringTable.GetString(3095965)
        Me.Label08.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(747), NumericConstants.ConstantHashValue(112))
        Me.Label08.TabIndex = 6
        Me.Label08.Tag = ""
        Me.Label08.Text = StringTable.GetString(3095951)
        Me.Label09.AutoSize = True
        Me.Label09.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23), System.Drawing.FontStyle.Bold)
        Me.Label09.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(41))
        Me.Label09.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label09.Name = StringTable.GetString(3173886)
        Me.Label09.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(90), NumericConstants.ConstantHashValue(26))
        Me.Label09.TabIndex = 1
        Me.Label09.Tag = StringTable.GetString(3173906)
        Me.Label09.Text = StringTable.GetString(3109733)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23), System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(1885))
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label10.Name = StringTable.GetString(3174065)
        Me.Label10.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(90), NumericConstants.ConstantHashValue(26))
        Me.Label10.TabIndex = 3
        Me.Label10.Tag = StringTable.GetString(3174018)
        Me.Label10.Text = StringTable.GetString(3109733)
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(39))
        Me.Label112.Margin = New System.Windows.Forms.Padding(3, NumericConstants.ConstantHashValue(65), 3, 0)
        Me.Label112.Name = StringTable.GetString(3174154)
        Me.Label112.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3175), NumericConstants.ConstantHashValue(26))
        Me.Label112.TabIndex = 5
        Me.Label112.Tag = ""
        Me.Label112.Text = StringTable.GetString(3174148)
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23), System.Drawing.FontStyle.Bold)
        Me.Label122.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(55))
        Me.Label122.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label122.Name = StringTable.GetString(3174342)
        Me.Label122.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(90), NumericConstants.ConstantHashValue(26))
        Me.Label122.TabIndex = 2
        Me.Label122.Tag = StringTable.GetString(3172479)
        Me.Label122.Text = StringTable.GetString(3109733)
        Me.Button13.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1338), NumericConstants.ConstantHashValue(115))
        Me.Button13.Name = StringTable.GetString(3172549)
        Me.Button13.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button13.TabIndex = 4
        Me.Button13.Tag = StringTable.GetString(3172655)
        Me.Button13.Text = StringTable.GetString(3100384)
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button142.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(143), NumericConstants.ConstantHashValue(115))
        Me.Button142.Name = StringTable.GetString(3172854)
        Me.Button142.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button142.TabIndex = 3
        Me.Button142.Tag = StringTable.GetString(3089429)
        Me.Button142.Text = StringTable.GetString(3095860)
        Me.Button142.UseVisualStyleBackColor = True
        Me.Button15.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(143), NumericConstants.ConstantHashValue(121))
        Me.Button15.Name = StringTable.GetString(3173215)
        Me.Button15.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button15.TabIndex = 1
        Me.Button15.Tag = StringTable.GetString(3089429)
        Me.Button15.Text = StringTable.GetString(3095860)
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button16.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1338), NumericConstants.ConstantHashValue(1884))
        Me.Button16.Name = StringTable.GetString(3170419)
        Me.Button16.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button16.TabIndex = 6
        Me.Button16.Tag = StringTable.GetString(3170483)
        Me.Button16.Text = StringTable.GetString(3100384)
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button172.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(143), NumericConstants.ConstantHashValue(821))
        Me.Button172.Name = StringTable.GetString(3170623)
        Me.Button172.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button172.TabIndex = 2
        Me.Button172.Tag = StringTable.GetString(3089429)
        Me.Button172.Text = StringTable.GetString(3095860)
        Me.Button172.UseVisualStyleBackColor = True
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(214))
        Me.Label182.Margin = New System.Windows.Forms.Padding(3, NumericConstants.ConstantHashValue(65), 3, 0)
        Me.Label182.Name = StringTable.GetString(3111485)
        Me.Label182.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(472), NumericConstants.ConstantHashValue(26))
        Me.Label182.TabIndex = NumericConstants.ConstantHashValue(31)
        Me.Label182.Tag = ""
        Me.Label182.Text = StringTable.GetString(3111554)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23), System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(166))
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label19.Name = StringTable.GetString(3111723)
        Me.Label19.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(90), NumericConstants.ConstantHashValue(26))
        Me.Label19.TabIndex = NumericConstants.ConstantHashValue(48)
        Me.Label19.Tag = StringTable.GetString(3109729)
        Me.Label19.Text = StringTable.GetString(3109733)
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(292))
        Me.Label222.Margin = New System.Windows.Forms.Padding(3, NumericConstants.ConstantHashValue(65), 3, 0)
        Me.Label222.Name = StringTable.GetString(3109841)
        Me.Label222.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(558), NumericConstants.ConstantHashValue(112))
        Me.Label222.TabIndex = NumericConstants.ConstantHashValue(18)
        Me.Label222.Tag = ""
        Me.Label222.Text = StringTable.GetString(3099770)
        Me.Button232.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(143), NumericConstants.ConstantHashValue(152))
        Me.Button232.Name = StringTable.GetString(3099843)
        Me.Button232.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button232.TabIndex = NumericConstants.ConstantHashValue(26)
        Me.Button232.Tag = StringTable.GetString(3089429)
        Me.Button232.Text = StringTable.GetString(3095860)
        Me.Button232.UseVisualStyleBackColor = True
        Me.Button242.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1338), NumericConstants.ConstantHashValue(152))
        Me.Button242.Name = StringTable.GetString(3100106)
        Me.Button242.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.Button242.TabIndex = NumericConstants.ConstantHashValue(68)
        Me.Button242.Tag = StringTable.GetString(3100288)
        Me.Button242.Text = StringTable.GetString(3100384)
        Me.Button242.UseVisualStyleBackColor = True
        Me.Label252.AutoSize = True
        Me.Label252.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23), System.Drawing.FontStyle.Bold)
        Me.Label252.Location = New System.Drawing.Point(3, NumericConstants.ConstantHashValue(264))
        Me.Label252.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label252.Name = StringTable.GetString(3103530)
        Me.Label252.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(90), NumericConstants.ConstantHashValue(26))
        Me.Label252.TabIndex = NumericConstants.ConstantHashValue(67)
        Me.Label252.Tag = StringTable.GetString(3101795)
        Me.Label252.Text = StringTable.GetString(3109733)
        Me.TabPage64.Controls.Add(Me.HeadingPanel65)
        Me.TabPage64.Controls.Add(Me.HeadingPanel67)
        Me.TabPage64.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(7), NumericConstants.ConstantHashValue(88))
        Me.TabPage64.Name = StringTable.GetString(3102257)
        Me.TabPage64.Padding = New System.Windows.Forms.Padding(NumericConstants.ConstantHashValue(4))
        Me.TabPage64.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1235), NumericConstants.ConstantHashValue(1002))
        Me.TabPage64.TabIndex = 7
        Me.TabPage64.Text = StringTable.GetString(3122612)
        Me.TabPage64.UseVisualStyleBackColor = True
        Me.HeadingPanel65.AutoSize = True
        Me.HeadingPanel65.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel65.Controls.Add(Me.Button66)
        Me.HeadingPanel65.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel65.LabelText = StringTable.GetString(3123049)
        Me.HeadingPanel65.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(173))
        Me.HeadingPanel65.Name = StringTable.GetString(3123130)
        Me.HeadingPanel65.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(212))
        Me.HeadingPanel65.TabIndex = 5
        Me.Button66.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(20))
        Me.Button66.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(67))
        Me.Button66.Name = StringTable.GetString(3175197)
        Me.Button66.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(578), NumericConstants.ConstantHashValue(118))
        Me.Button66.TabIndex = 4
        Me.Button66.Tag = StringTable.GetString(3175358)
        Me.Button66.Text = StringTable.GetString(3123049)
        Me.Button66.UseVisualStyleBackColor = True
        Me.HeadingPanel67.AutoSize = True
        Me.HeadingPanel67.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HeadingPanel67.Controls.Add(Me.Button68)
        Me.HeadingPanel67.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel67.LabelText = StringTable.GetString(3175400)
        Me.HeadingPanel67.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(4))
        Me.HeadingPanel67.Name = StringTable.GetString(3164319)
        Me.HeadingPanel67.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2035), NumericConstants.ConstantHashValue(420))
        Me.HeadingPanel67.TabIndex = 4
        Me.Button68.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4), NumericConstants.ConstantHashValue(20))
        Me.Button68.Margin = New System.Windows.Forms.Padding(3, 3, 3, NumericConstants.ConstantHashValue(88))
        Me.Button68.Name = StringTable.GetString(3164496)
        Me.Button68.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(578), NumericConstants.ConstantHashValue(118))
        Me.Button68.TabIndex = 4
        Me.Button68.Tag = StringTable.GetString(3163547)
        Me.Button68.Text = StringTable.GetString(3163643)
        Me.Button68.UseVisualStyleBackColor = True
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1163), 5)
        Me.ButtonPanel.Name = StringTable.GetString(3163663)
        Me.ButtonPanel.Size = New System.Drawing.Size(5, NumericConstants.ConstantHashValue(555))
        Me.ButtonPanel.TabIndex = 4
        Me.FooterBorderPanel.Controls.Add(Me.NotesPanel)
        Me.FooterBorderPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.FooterBorderPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(1182), 5)
        Me.FooterBorderPanel.Name = StringTable.GetString(3163750)
        Me.FooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(353), NumericConstants.ConstantHashValue(555))
        Me.FooterBorderPanel.TabIndex = 3
        Me.NotesPanel.BackColor = System.Drawing.Color.FromArgb(NumericConstants.ConstantHashValue(2610), NumericConstants.ConstantHashValue(2610), NumericConstants.ConstantHashValue(2610))
        Me.NotesPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesPanel.Location = New System.Drawing.Point(1, 1)
        Me.NotesPanel.Name = StringTable.GetString(3163833)
        Me.NotesPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.NotesPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3247), NumericConstants.ConstantHashValue(553))
        Me.NotesPanel.TabIndex = 6
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.FromArgb(NumericConstants.ConstantHashValue(2610), NumericConstants.ConstantHashValue(2610), NumericConstants.ConstantHashValue(2610))
        Me.RichTextBox_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Notes.DetectUrls = False
        Me.RichTextBox_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(5, 5)
        Me.RichTextBox_Notes.Name = StringTable.GetString(3163795)
        Me.RichTextBox_Notes.ReadOnly = True
        Me.RichTextBox_Notes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2600), NumericConstants.ConstantHashValue(2032))
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.TabStop = False
        Me.RichTextBox_Notes.Text = ""
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(5, NumericConstants.ConstantHashValue(565))
        Me.FooterPanel.Name = StringTable.GetString(3163897)
        Me.FooterPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(4477), NumericConstants.ConstantHashValue(108))
        Me.FooterPanel.TabIndex = 1
        Me.OkButton.Anchor = CType(NumericConstants.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(801), 5)
        Me.OkButton.Name = StringTable.GetString(3096093)
        Me.OkButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(19))
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = StringTable.GetString(3096189)
        Me.OkButton.Text = StringTable.GetString(3096410)
        Me.OkButton.UseVisualStyleBackColor = True
        Me.CancelButton.Anchor = CType(NumericConstants.ConstantHashValue(4), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(4058), 5)
        Me.CancelButton.Name = StringTable.GetString(3096509)
        Me.CancelButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(19))
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Tag = StringTable.GetString(3094561)
        Me.CancelButton.Text = StringTable.GetString(3092486)
        Me.CancelButton.UseVisualStyleBackColor = True
        Me.TreeContextMenu.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23))
        Me.TreeContextMenu.ImageScalingSize = New System.Drawing.Size(NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(65))
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandAllItem, Me.CollapseAllItem, Me.TreeMenuSeparator1, Me.RenameItem, Me.DeleteItem, Me.DuplicateItem, Me.TreeMenuSeparator2, Me.MoveUpItem, Me.MoveDownItem})
        Me.TreeContextMenu.Name = StringTable.GetString(3083738)
        Me.TreeContextMenu.ShowImageMargin = False
        Me.TreeContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(82), NumericConstants.ConstantHashValue(218))
        Me.ExpandAllItem.Name = StringTable.GetString(3083954)
        Me.ExpandAllItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4452), System.Windows.Forms.Keys)
        Me.ExpandAllItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ExpandAllItem.Text = StringTable.GetString(3084122)
        Me.CollapseAllItem.Name = StringTable.GetString(3082261)
        Me.CollapseAllItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4453), System.Windows.Forms.Keys)
        Me.CollapseAllItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.CollapseAllItem.Text = StringTable.GetString(3082444)
        Me.TreeMenuSeparator1.Name = StringTable.GetString(3082781)
        Me.TreeMenuSeparator1.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(137), 6)
        Me.RenameItem.Name = StringTable.GetString(3083033)
        Me.RenameItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4454), System.Windows.Forms.Keys)
        Me.RenameItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.RenameItem.Text = StringTable.GetString(3083244)
        Me.DeleteItem.Name = StringTable.GetString(3081515)
        Me.DeleteItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4455), System.Windows.Forms.Keys)
        Me.DeleteItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.DeleteItem.Text = StringTable.GetString(3081692)
        Me.DuplicateItem.Name = StringTable.GetString(3080423)
        Me.DuplicateItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4456), System.Windows.Forms.Keys)
        Me.DuplicateItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.DuplicateItem.Text = StringTable.GetString(3085812)
        Me.TreeMenuSeparator2.Name = StringTable.GetString(3086066)
        Me.TreeMenuSeparator2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(137), 6)
        Me.MoveUpItem.Name = StringTable.GetString(3112455)
        Me.MoveUpItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.MoveUpItem.Text = StringTable.GetString(3112782)
        Me.MoveDownItem.Name = StringTable.GetString(3112881)
        Me.MoveDownItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.MoveDownItem.Text = StringTable.GetString(3112870)
        Me.ListContextMenu.Font = New System.Drawing.Font(StringTable.GetString(3064721), NumericConstants.FloatValue(23))
        Me.ListContextMenu.ImageScalingSize = New System.Drawing.Size(NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(65))
        Me.ListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListAddItem, Me.ListRemoveItem, Me.ListMenuSeparator1, Me.ListSortItem, Me.ListExportItem, Me.ListImportItem, Me.ListMenuSeparator2, Me.ListSelectAllItem, Me.ListClearItem})
        Me.ListContextMenu.Name = StringTable.GetString(3083738)
        Me.ListContextMenu.ShowImageMargin = False
        Me.ListContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(82), NumericConstants.ConstantHashValue(218))
        Me.ListAddItem.Name = StringTable.GetString(3110958)
        Me.ListAddItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4452), System.Windows.Forms.Keys)
        Me.ListAddItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListAddItem.Text = StringTable.GetString(3084122)
        Me.ListRemoveItem.Name = StringTable.GetString(3111236)
        Me.ListRemoveItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4453), System.Windows.Forms.Keys)
        Me.ListRemoveItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListRemoveItem.Text = StringTable.GetString(3082444)
        Me.ListMenuSeparator1.Name = StringTable.GetString(3237202)
        Me.ListMenuSeparator1.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(137), 6)
        Me.ListSortItem.Name = StringTable.GetString(3237265)
        Me.ListSortItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4454), System.Windows.Forms.Keys)
        Me.ListSortItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListSortItem.Text = StringTable.GetString(3083244)
        Me.ListExportItem.Name = StringTable.GetString(3237479)
        Me.ListExportItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4455), System.Windows.Forms.Keys)
        Me.ListExportItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListExportItem.Text = StringTable.GetString(3081692)
        Me.ListImportItem.Name = StringTable.GetString(3237574)
        Me.ListImportItem.ShortcutKeys = CType(NumericConstants.ConstantHashValue(4456), System.Windows.Forms.Keys)
        Me.ListImportItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListImportItem.Text = StringTable.GetString(3085812)
        Me.ListMenuSeparator2.Name = StringTable.GetString(3237699)
        Me.ListMenuSeparator2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(137), 6)
        Me.ListSelectAllItem.Name = StringTable.GetString(3237835)
        Me.ListSelectAllItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListSelectAllItem.Text = StringTable.GetString(3112782)
        Me.ListClearItem.Name = StringTable.GetString(3236016)
        Me.ListClearItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(329), NumericConstants.ConstantHashValue(120))
        Me.ListClearItem.Text = StringTable.GetString(3112870)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(NumericConstants.ConstantHashValue(4762), NumericConstants.ConstantHashValue(807))
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.GetString(3236167)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringTable.GetString(3236305)
        Me.FormBackPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.TopPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.OptionsTabs.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.GeneralTab.PerformLayout()
        Me.HeadingPanel442.ResumeLayout(False)
        Me.HeadingPanel442.PerformLayout()
        Me.HeadingPanel57.ResumeLayout(False)
        Me.HeadingPanel57.PerformLayout()
        Me.HeadingPanel59.ResumeLayout(False)
        Me.HeadingPanel59.PerformLayout()
        Me.HeadingPanel31.ResumeLayout(False)
        Me.HeadingPanel31.PerformLayout()
        CType(Me.SpinBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBox502, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayHeadingPanel.ResumeLayout(False)
        Me.DisplayHeadingPanel.PerformLayout()
        Me.NetworkHeadingPanel.ResumeLayout(False)
        Me.NetworkHeadingPanel.PerformLayout()
        Me.GeneralHeadingPanel.ResumeLayout(False)
        Me.GeneralHeadingPanel.PerformLayout()
        Me.DisplayTab.ResumeLayout(False)
        Me.LoggingHeadingPanel.ResumeLayout(False)
        Me.LoggingHeadingPanel.PerformLayout()
        CType(Me.SpinBox032, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RetryCountSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PortSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThresholdSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NetworkTab.ResumeLayout(False)
        Me.ToolbarHeadingPanel.ResumeLayout(False)
        Me.ToolbarHeadingPanel.PerformLayout()
        CType(Me.AutoSaveIntervalSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxHistorySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShortcutsHeadingPanel.ResumeLayout(False)
        Me.ShortcutsHeadingPanel.PerformLayout()
        CType(Me.OpacitySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontSizeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AppearanceTab.ResumeLayout(False)
        Me.AppearanceTab.PerformLayout()
        Me.ColorHeadingPanel.ResumeLayout(False)
        Me.ColorHeadingPanel.PerformLayout()
        Me.ThemeHeadingPanel.ResumeLayout(False)
        Me.ThemeHeadingPanel.PerformLayout()
        Me.BackupHeadingPanel.ResumeLayout(False)
        Me.BackupHeadingPanel.PerformLayout()
        Me.AdvancedHeadingPanel.ResumeLayout(False)
        Me.AdvancedHeadingPanel.PerformLayout()
        Me.HeadingPanel69.ResumeLayout(False)
        Me.HeadingPanel69.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.TabPage26.PerformLayout()
        Me.HeadingPanel272.ResumeLayout(False)
        Me.HeadingPanel272.PerformLayout()
        Me.TabPage382.ResumeLayout(False)
        Me.HeadingPanel392.ResumeLayout(False)
        Me.HeadingPanel392.PerformLayout()
        Me.AdvancedTab.ResumeLayout(False)
        Me.SecurityHeadingPanel.ResumeLayout(False)
        Me.SecurityHeadingPanel.PerformLayout()
        Me.LayoutPanel052.ResumeLayout(False)
        Me.LayoutPanel052.PerformLayout()
        Me.TabPage64.ResumeLayout(False)
        Me.TabPage64.PerformLayout()
        Me.HeadingPanel65.ResumeLayout(False)
        Me.HeadingPanel65.PerformLayout()
        Me.HeadingPanel67.ResumeLayout(False)
        Me.HeadingPanel67.PerformLayout()
        Me.FooterBorderPanel.ResumeLayout(False)
        Me.NotesPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.TreeContextMenu.ResumeLayout(False)
        Me.ListContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
