Partial Class FillColorFrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FillColorFrm))
        Me.ColorPreviewBox = New GALVITRO2.PictureBoxNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ColorContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ColorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlternateColorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SolidFillMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatternFillMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradientFillMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextureFillMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfirmButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.AlphaSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FillContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ZoomInMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlipMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShadowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BevelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutlineMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReflectionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftEdgeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorSpaceComboBox = New GALVITRO2.ComboBoxNC()
        Me.PaletteComboBox = New GALVITRO2.ComboBoxNC()
        Me.HueSpinBox = New GALVITRO2.SpinBoxNC()
        Me.HueContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HueMenuItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HueMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.DefaultButton = New GALVITRO2.ButtonNC()
        Me.SwatchPictureBox = New GALVITRO2.PictureBoxNC()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.HsvRadioButton = New GALVITRO2.RadioButtonNC()
        Me.RgbRadioButton = New GALVITRO2.RadioButtonNC()
        Me.HslRadioButton = New GALVITRO2.RadioButtonNC()
        Me.HuePictureBox = New GALVITRO2.PictureBoxNC()
        Me.FormatComboBox = New GALVITRO2.ComboBoxNC()
        Me.GreenSpinBox = New GALVITRO2.SpinBoxNC()
        Me.GreenContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GreenMenuItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedSpinBox = New GALVITRO2.SpinBoxNC()
        Me.PresetContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PresetMenuItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LightPresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkPresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WarmPresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoolPresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeutralPresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PresetMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PickerSplitButton = New GALVITRO2.SplitButton()
        Me.FillColorDropDown = New GALVITRO2.DropDownButton()
        Me.BorderColorDropDown = New GALVITRO2.DropDownButton()
        Me.ConfirmButton2 = New GALVITRO2.ButtonNC()
        Me.CancelButton2 = New GALVITRO2.ButtonNC()
        Me.FillColorPreview = New GALVITRO2.PictureBoxNC()
        Me.BorderColorPreview = New GALVITRO2.PictureBoxNC()
        Me.MoreColorsButton = New GALVITRO2.ButtonNC()
        Me.GradientSplitButton = New GALVITRO2.SplitButton()
        Me.HeaderLabel = New GALVITRO2.LabelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.FillColorLabel = New GALVITRO2.LabelNC()
        Me.BorderColorLabel = New GALVITRO2.LabelNC()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SelectionPanel = New GALVITRO2.PanelBlueBorder()
        Me.InnerPanel = New GALVITRO2.PanelNC()
        Me.HeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.LeftCaptionLabel = New GALVITRO2.LabelNC()
        Me.LeftHeading = New GALVITRO2.HeadingUnderline()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.GradientPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel2 = New GALVITRO2.LabelNC()
        Me.ColorModelPanel = New GALVITRO2.PanelNC()
        Me.ColorModelLabel = New GALVITRO2.LabelNC()
        Me.BorderColorPanel = New GALVITRO2.PanelNC()
        Me.BorderColorCaptionLabel = New GALVITRO2.LabelNC()
        Me.BackgroundPanel = New GALVITRO2.PanelFormBack()
        Me.ColorGridPanel = New GALVITRO2.PanelNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        CType(Me.ColorPreviewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorPanel.SuspendLayout()
        Me.ColorContextMenu.SuspendLayout()
        CType(Me.AlphaSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FillContextMenu.SuspendLayout()
        CType(Me.HueSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HueContextMenu.SuspendLayout()
        CType(Me.SwatchPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HuePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GreenSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GreenContextMenu.SuspendLayout()
        CType(Me.RedSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PresetContextMenu.SuspendLayout()
        CType(Me.FillColorPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BorderColorPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SidePanel.SuspendLayout()
        Me.SelectionPanel.SuspendLayout()
        Me.InnerPanel.SuspendLayout()
        Me.HeadingPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.GradientPanel.SuspendLayout()
        Me.ColorModelPanel.SuspendLayout()
        Me.BorderColorPanel.SuspendLayout()
        Me.BackgroundPanel.SuspendLayout()
        Me.ColorGridPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColorPreviewBox
        '
        Me.ColorPreviewBox.BackColor = System.Drawing.Color.White
        Me.ColorPreviewBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorPreviewBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorPreviewBox.Location = New System.Drawing.Point(26, NumericConstants.ConstantHashValue(279))
        Me.ColorPreviewBox.Name = StringTable.GetString(2362457)
        Me.ColorPreviewBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(136), NumericConstants.ConstantHashValue(107))
        Me.ColorPreviewBox.TabIndex = NumericConstants.ConstantHashValue(102)
        Me.ColorPreviewBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.ColorPreviewBox, StringTable.GetString(2441368))
        '
        'ColorPanel
        '
        Me.ColorPanel.BackColor = System.Drawing.Color.Transparent
        Me.ColorPanel.Controls.Add(Me.ShapeContainer1)
        Me.ColorPanel.Location = New System.Drawing.Point(20, NumericConstants.ConstantHashValue(768))
        Me.ColorPanel.Name = StringTable.GetString(2441349)
        Me.ColorPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(745), NumericConstants.ConstantHashValue(112))
        Me.ColorPanel.TabIndex = 1
        Me.HintToolTip.SetToolTip(Me.ColorPanel, StringTable.GetString(2441516))
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = StringTable.GetString(2441557)
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2, Me.OvalShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(745), NumericConstants.ConstantHashValue(112))
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.DarkGray
        Me.LineShape1.Enabled = False
        Me.LineShape1.Name = StringTable.GetString(2441663)
        Me.LineShape1.X1 = 8
        Me.LineShape1.X2 = NumericConstants.ConstantHashValue(136)
        Me.LineShape1.Y1 = 7
        Me.LineShape1.Y2 = 7
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape2.BorderWidth = 3
        Me.LineShape2.Enabled = False
        Me.LineShape2.Name = StringTable.GetString(2441634)
        Me.LineShape2.X1 = 8
        Me.LineShape2.X2 = NumericConstants.ConstantHashValue(136)
        Me.LineShape2.Y1 = 9
        Me.LineShape2.Y2 = 9
        '
        'OvalShape1
        '
        Me.OvalShape1.BorderColor = System.Drawing.Color.Black
        Me.OvalShape1.FillColor = System.Drawing.Color.WhiteSmoke
        Me.OvalShape1.FillGradientColor = System.Drawing.Color.White
        Me.OvalShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape1.Location = New System.Drawing.Point(20, 19)
        Me.OvalShape1.Name = StringTable.GetString(2441603)
        Me.OvalShape1.Size = New System.Drawing.Size(8, 8)
        '
        'ColorContextMenu
        '
        Me.ColorContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ColorContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorMenuItem, Me.AlternateColorMenuItem, Me.ColorMenuSeparator, Me.SolidFillMenuItem, Me.PatternFillMenuItem, Me.GradientFillMenuItem, Me.TextureFillMenuItem})
        Me.ColorContextMenu.Name = StringTable.GetString(2363382)
        Me.ColorContextMenu.ShowImageMargin = False
        Me.ColorContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(245), NumericConstants.ConstantHashValue(59))
        '
        'ColorMenuItem
        '
        Me.ColorMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ColorMenuItem.Name = StringTable.GetString(2422524)
        Me.ColorMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(637), 24)
        Me.ColorMenuItem.Text = StringTable.GetString(2421456)
        '
        'AlternateColorMenuItem
        '
        Me.AlternateColorMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AlternateColorMenuItem.Name = StringTable.GetString(2421553)
        Me.AlternateColorMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(637), 24)
        Me.AlternateColorMenuItem.Text = StringTable.GetString(2421518)
        '
        'ColorMenuSeparator
        '
        Me.ColorMenuSeparator.Name = StringTable.GetString(2421626)
        Me.ColorMenuSeparator.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(678), 6)
        '
        'SolidFillMenuItem
        '
        Me.SolidFillMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SolidFillMenuItem.Name = StringTable.GetString(2421584)
        Me.SolidFillMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(637), 24)
        Me.SolidFillMenuItem.Text = StringTable.GetString(2421666)
        '
        'PatternFillMenuItem
        '
        Me.PatternFillMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PatternFillMenuItem.Name = StringTable.GetString(2409434)
        Me.PatternFillMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(637), 24)
        Me.PatternFillMenuItem.Text = StringTable.GetString(2415683)
        '
        'GradientFillMenuItem
        '
        Me.GradientFillMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GradientFillMenuItem.Name = StringTable.GetString(2415935)
        Me.GradientFillMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(637), 24)
        Me.GradientFillMenuItem.Text = StringTable.GetString(2416040)
        '
        'TextureFillMenuItem
        '
        Me.TextureFillMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TextureFillMenuItem.Name = StringTable.GetString(2413587)
        Me.TextureFillMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(637), 24)
        Me.TextureFillMenuItem.Text = StringTable.GetString(2413659)
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(50), NumericConstants.ConstantHashValue(1009))
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(5)
        Me.ConfirmButton.Name = StringTable.GetString(2413745)
        Me.ConfirmButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.ConfirmButton.TabIndex = 4
        Me.ConfirmButton.Text = StringTable.GetString(2439420)
        Me.ConfirmButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.HintToolTip.SetToolTip(Me.ConfirmButton, StringTable.GetString(2439381))
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.AutoSize = True
        Me.CancelButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(220), NumericConstants.ConstantHashValue(1009))
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(5)
        Me.CancelButton.Name = StringTable.GetString(2362452)
        Me.CancelButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(199), NumericConstants.ConstantHashValue(66))
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = StringTable.GetString(2362447)
        Me.HintToolTip.SetToolTip(Me.CancelButton, StringTable.GetString(2372455))
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'AlphaSpinBox
        '
        Me.AlphaSpinBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlphaSpinBox.ContextMenuStrip = Me.FillContextMenu
        Me.AlphaSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(265))
        Me.AlphaSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.AlphaSpinBox.Name = StringTable.GetString(2363193)
        Me.AlphaSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(94), 24)
        Me.AlphaSpinBox.TabIndex = 10
        Me.HintToolTip.SetToolTip(Me.AlphaSpinBox, StringTable.GetString(2363307))
        Me.AlphaSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(32), 0, 0, 0})
        '
        'FillContextMenu
        '
        Me.FillContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.FillContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomInMenuItem, Me.ZoomOutMenuItem, Me.RotateMenuItem, Me.FlipMenuItem, Me.OpacityMenuItem, Me.ShadowMenuItem, Me.GlowMenuItem, Me.BevelMenuItem, Me.OutlineMenuItem, Me.ReflectionMenuItem, Me.SoftEdgeMenuItem})
        Me.FillContextMenu.Name = StringTable.GetString(2363382)
        Me.FillContextMenu.ShowImageMargin = False
        Me.FillContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1326), NumericConstants.ConstantHashValue(3198))
        '
        'ZoomInMenuItem
        '
        Me.ZoomInMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ZoomInMenuItem.Name = StringTable.GetString(2363352)
        Me.ZoomInMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.ZoomInMenuItem.Text = StringTable.GetString(2363339)
        '
        'ZoomOutMenuItem
        '
        Me.ZoomOutMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ZoomOutMenuItem.Name = StringTable.GetString(2361392)
        Me.ZoomOutMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.ZoomOutMenuItem.Text = StringTable.GetString(2361399)
        '
        'RotateMenuItem
        '
        Me.RotateMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RotateMenuItem.Name = StringTable.GetString(2361386)
        Me.RotateMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.RotateMenuItem.Text = StringTable.GetString(2361377)
        '
        'FlipMenuItem
        '
        Me.FlipMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FlipMenuItem.Name = StringTable.GetString(2361380)
        Me.FlipMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.FlipMenuItem.Text = StringTable.GetString(2361366)
        '
        'OpacityMenuItem
        '
        Me.OpacityMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem.Name = StringTable.GetString(2361587)
        Me.OpacityMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.OpacityMenuItem.Text = StringTable.GetString(2404289)
        '
        'ShadowMenuItem
        '
        Me.ShadowMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ShadowMenuItem.Name = StringTable.GetString(2396296)
        Me.ShadowMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.ShadowMenuItem.Text = StringTable.GetString(2377510)
        '
        'GlowMenuItem
        '
        Me.GlowMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GlowMenuItem.Name = StringTable.GetString(2394291)
        Me.GlowMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.GlowMenuItem.Text = StringTable.GetString(2402465)
        '
        'BevelMenuItem
        '
        Me.BevelMenuItem.Name = StringTable.GetString(2394297)
        Me.BevelMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.BevelMenuItem.Text = StringTable.GetString(2402433)
        '
        'OutlineMenuItem
        '
        Me.OutlineMenuItem.Name = StringTable.GetString(2396360)
        Me.OutlineMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.OutlineMenuItem.Text = StringTable.GetString(2375897)
        '
        'ReflectionMenuItem
        '
        Me.ReflectionMenuItem.Name = StringTable.GetString(2383101)
        Me.ReflectionMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.ReflectionMenuItem.Text = StringTable.GetString(2377216)
        '
        'SoftEdgeMenuItem
        '
        Me.SoftEdgeMenuItem.Name = StringTable.GetString(2376986)
        Me.SoftEdgeMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.SoftEdgeMenuItem.Text = StringTable.GetString(2394179)
        '
        'ColorSpaceComboBox
        '
        Me.ColorSpaceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColorSpaceComboBox.FormatString = StringTable.GetString(2394288)
        Me.ColorSpaceComboBox.FormattingEnabled = True
        Me.ColorSpaceComboBox.Location = New System.Drawing.Point(10, NumericConstants.ConstantHashValue(1146))
        Me.ColorSpaceComboBox.Margin = New System.Windows.Forms.Padding(5)
        Me.ColorSpaceComboBox.MaxDropDownItems = 20
        Me.ColorSpaceComboBox.Name = StringTable.GetString(2394276)
        Me.ColorSpaceComboBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(198), 24)
        Me.ColorSpaceComboBox.TabIndex = 2
        Me.HintToolTip.SetToolTip(Me.ColorSpaceComboBox, StringTable.GetString(2396357))
        '
        'PaletteComboBox
        '
        Me.PaletteComboBox.FormattingEnabled = True
        Me.PaletteComboBox.Items.AddRange(New Object() {StringTable.GetString(2383093), StringTable.GetString(2363339), StringTable.GetString(2383064), StringTable.GetString(2383230), StringTable.GetString(2361399), StringTable.GetString(2404259), StringTable.GetString(2361377), StringTable.GetString(2404262), StringTable.GetString(2361366), StringTable.GetString(2404302), StringTable.GetString(2404289), StringTable.GetString(2402377), StringTable.GetString(2377510), StringTable.GetString(2402490), StringTable.GetString(2402465), StringTable.GetString(2402451), StringTable.GetString(2402433), StringTable.GetString(2402436), StringTable.GetString(2375897), StringTable.GetString(2394235), StringTable.GetString(2377216), StringTable.GetString(2394231), StringTable.GetString(2394205), StringTable.GetString(2394179)})
        Me.PaletteComboBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(291), NumericConstants.ConstantHashValue(1146))
        Me.PaletteComboBox.Margin = New System.Windows.Forms.Padding(5)
        Me.PaletteComboBox.Name = StringTable.GetString(2417851)
        Me.PaletteComboBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(90), 24)
        Me.PaletteComboBox.TabIndex = 6
        Me.HintToolTip.SetToolTip(Me.PaletteComboBox, StringTable.GetString(2376978))
        '
        'HueSpinBox
        '
        Me.HueSpinBox.ContextMenuStrip = Me.HueContextMenu
        Me.HueSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(199))
        Me.HueSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.HueSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(122), 0, 0, 0})
        Me.HueSpinBox.Minimum = New Decimal(New Integer() {1, 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.HueSpinBox.Name = StringTable.GetString(2426471)
        Me.HueSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(114), 24)
        Me.HueSpinBox.TabIndex = 5
        Me.HintToolTip.SetToolTip(Me.HueSpinBox, StringTable.GetString(2425108))
        '
        'HueContextMenu
        '
        Me.HueContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.HueContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HueMenuItem0, Me.HueMenuItem1, Me.HueMenuItem2, Me.HueMenuItem3, Me.HueMenuItem4, Me.HueMenuItem5, Me.HueMenuItem6, Me.HueMenuItem7, Me.HueMenuItem8, Me.HueMenuItem9, Me.HueMenuItem10, Me.HueMenuItem11, Me.HueMenuItem12, Me.HueMenuItem13, Me.HueMenuItem14, Me.HueMenuItem15})
        Me.HueContextMenu.Name = StringTable.GetString(2363382)
        Me.HueContextMenu.ShowImageMargin = False
        Me.HueContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1326), NumericConstants.ConstantHashValue(3050))
        '
        'HueMenuItem0
        '
        Me.HueMenuItem0.Name = StringTable.GetString(2425266)
        Me.HueMenuItem0.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem0.Text = StringTable.GetString(2363339)
        '
        'HueMenuItem1
        '
        Me.HueMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem1.Name = StringTable.GetString(2451018)
        Me.HueMenuItem1.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem1.Text = StringTable.GetString(2361366)
        '
        'HueMenuItem2
        '
        Me.HueMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem2.Name = StringTable.GetString(2449965)
        Me.HueMenuItem2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem2.Text = StringTable.GetString(2402377)
        '
        'HueMenuItem3
        '
        Me.HueMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem3.Name = StringTable.GetString(2449943)
        Me.HueMenuItem3.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem3.Text = StringTable.GetString(2402465)
        '
        'HueMenuItem4
        '
        Me.HueMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem4.Name = StringTable.GetString(2449935)
        Me.HueMenuItem4.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem4.Text = StringTable.GetString(2377216)
        '
        'HueMenuItem5
        '
        Me.HueMenuItem5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem5.Name = StringTable.GetString(2450016)
        Me.HueMenuItem5.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem5.Text = StringTable.GetString(2450072)
        '
        'HueMenuItem6
        '
        Me.HueMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem6.Name = StringTable.GetString(2450076)
        Me.HueMenuItem6.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem6.Text = StringTable.GetString(2442178)
        '
        'HueMenuItem7
        '
        Me.HueMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HueMenuItem7.Name = StringTable.GetString(2460801)
        Me.HueMenuItem7.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem7.Text = StringTable.GetString(2464442)
        '
        'HueMenuItem8
        '
        Me.HueMenuItem8.Name = StringTable.GetString(2464446)
        Me.HueMenuItem8.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem8.Text = StringTable.GetString(2464439)
        '
        'HueMenuItem9
        '
        Me.HueMenuItem9.Name = StringTable.GetString(2476985)
        Me.HueMenuItem9.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem9.Text = StringTable.GetString(2476930)
        '
        'HueMenuItem10
        '
        Me.HueMenuItem10.Name = StringTable.GetString(2475463)
        Me.HueMenuItem10.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem10.Text = StringTable.GetString(2504811)
        '
        'HueMenuItem11
        '
        Me.HueMenuItem11.Name = StringTable.GetString(2504796)
        Me.HueMenuItem11.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem11.Text = StringTable.GetString(2504783)
        '
        'HueMenuItem12
        '
        Me.HueMenuItem12.Name = StringTable.GetString(2504771)
        Me.HueMenuItem12.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem12.Text = StringTable.GetString(2504869)
        '
        'HueMenuItem13
        '
        Me.HueMenuItem13.Name = StringTable.GetString(2504857)
        Me.HueMenuItem13.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem13.Text = StringTable.GetString(2504840)
        '
        'HueMenuItem14
        '
        Me.HueMenuItem14.Name = StringTable.GetString(2504945)
        Me.HueMenuItem14.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem14.Text = StringTable.GetString(2504903)
        '
        'HueMenuItem15
        '
        Me.HueMenuItem15.Name = StringTable.GetString(2505019)
        Me.HueMenuItem15.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 24)
        Me.HueMenuItem15.Text = StringTable.GetString(2504980)
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Location = New System.Drawing.Point(7, NumericConstants.ConstantHashValue(249))
        Me.ValueLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ValueLabel.Name = StringTable.GetString(2505086)
        Me.ValueLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(206), NumericConstants.ConstantHashValue(26))
        Me.ValueLabel.TabIndex = NumericConstants.ConstantHashValue(94)
        Me.ValueLabel.Text = StringTable.GetString(2491953)
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(293), 5)
        Me.ApplyButton.Margin = New System.Windows.Forms.Padding(5)
        Me.ApplyButton.Name = StringTable.GetString(2491937)
        Me.ApplyButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(19))
        Me.ApplyButton.TabIndex = 3
        Me.ApplyButton.Text = StringTable.GetString(2365260)
        Me.HintToolTip.SetToolTip(Me.ApplyButton, StringTable.GetString(2365389))
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'DefaultButton
        '
        Me.DefaultButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(3200), 5)
        Me.DefaultButton.Margin = New System.Windows.Forms.Padding(5)
        Me.DefaultButton.Name = StringTable.GetString(2363411)
        Me.DefaultButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(149), NumericConstants.ConstantHashValue(19))
        Me.DefaultButton.TabIndex = 4
        Me.DefaultButton.Text = StringTable.GetString(2363499)
        Me.HintToolTip.SetToolTip(Me.DefaultButton, StringTable.GetString(2363526))
        Me.DefaultButton.UseVisualStyleBackColor = True
        '
        'SwatchPictureBox
        '
        Me.SwatchPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.SwatchPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SwatchPictureBox.Location = New System.Drawing.Point(24, 22)
        Me.SwatchPictureBox.Name = StringTable.GetString(2363685)
        Me.SwatchPictureBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(98), NumericConstants.ConstantHashValue(98))
        Me.SwatchPictureBox.TabIndex = NumericConstants.ConstantHashValue(95)
        Me.SwatchPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPictureBox, StringTable.GetString(2384356))
        '
        'HintToolTip
        '
        Me.HintToolTip.AutomaticDelay = NumericConstants.ConstantHashValue(158)
        Me.HintToolTip.AutoPopDelay = NumericConstants.ConstantHashValue(1392)
        Me.HintToolTip.InitialDelay = NumericConstants.ConstantHashValue(451)
        Me.HintToolTip.ReshowDelay = NumericConstants.ConstantHashValue(451)
        '
        'HsvRadioButton
        '
        Me.HsvRadioButton.AutoSize = True
        Me.HsvRadioButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(115), 8)
        Me.HsvRadioButton.Margin = New System.Windows.Forms.Padding(5)
        Me.HsvRadioButton.Name = StringTable.GetString(2384592)
        Me.HsvRadioButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(170), 20)
        Me.HsvRadioButton.TabIndex = 1
        Me.HsvRadioButton.TabStop = True
        Me.HsvRadioButton.Text = StringTable.GetString(2384718)
        Me.HintToolTip.SetToolTip(Me.HsvRadioButton, StringTable.GetString(2378939))
        Me.HsvRadioButton.UseVisualStyleBackColor = True
        '
        'RgbRadioButton
        '
        Me.RgbRadioButton.AutoSize = True
        Me.RgbRadioButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(2059), 8)
        Me.RgbRadioButton.Margin = New System.Windows.Forms.Padding(5)
        Me.RgbRadioButton.Name = StringTable.GetString(2379257)
        Me.RgbRadioButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(249), 20)
        Me.RgbRadioButton.TabIndex = 2
        Me.RgbRadioButton.TabStop = True
        Me.RgbRadioButton.Text = StringTable.GetString(2417833)
        Me.HintToolTip.SetToolTip(Me.RgbRadioButton, StringTable.GetString(2417826))
        Me.RgbRadioButton.UseVisualStyleBackColor = True
        '
        'HslRadioButton
        '
        Me.HslRadioButton.AutoSize = True
        Me.HslRadioButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), 8)
        Me.HslRadioButton.Margin = New System.Windows.Forms.Padding(5)
        Me.HslRadioButton.Name = StringTable.GetString(2417900)
        Me.HslRadioButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(103), 20)
        Me.HslRadioButton.TabIndex = 0
        Me.HslRadioButton.TabStop = True
        Me.HslRadioButton.Text = StringTable.GetString(2417978)
        Me.HintToolTip.SetToolTip(Me.HslRadioButton, StringTable.GetString(2417969))
        Me.HslRadioButton.UseVisualStyleBackColor = True
        '
        'HuePictureBox
        '
        Me.HuePictureBox.BackColor = System.Drawing.Color.Transparent
        Me.HuePictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HuePictureBox.Location = New System.Drawing.Point(6, 4)
        Me.HuePictureBox.Name = StringTable.GetString(2417931)
        Me.HuePictureBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(80), NumericConstants.ConstantHashValue(80))
        Me.HuePictureBox.TabIndex = NumericConstants.ConstantHashValue(36)
        Me.HuePictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.HuePictureBox, StringTable.GetString(2418043))
        '
        'FormatComboBox
        '
        Me.FormatComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FormatComboBox.FormatString = StringTable.GetString(2394288)
        Me.FormatComboBox.FormattingEnabled = True
        Me.FormatComboBox.Items.AddRange(New Object() {StringTable.GetString(2417986), StringTable.GetString(2418080), StringTable.GetString(2418073), StringTable.GetString(2418069), StringTable.GetString(2418164), StringTable.GetString(2418156), StringTable.GetString(2418130), StringTable.GetString(2418338)})
        Me.FormatComboBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(10))
        Me.FormatComboBox.Margin = New System.Windows.Forms.Padding(5)
        Me.FormatComboBox.MaxDropDownItems = 20
        Me.FormatComboBox.Name = StringTable.GetString(2423638)
        Me.FormatComboBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(309), 24)
        Me.FormatComboBox.TabIndex = 1
        Me.HintToolTip.SetToolTip(Me.FormatComboBox, StringTable.GetString(2423772))
        '
        'GreenSpinBox
        '
        Me.GreenSpinBox.ContextMenuStrip = Me.GreenContextMenu
        Me.GreenSpinBox.DecimalPlaces = 1
        Me.GreenSpinBox.Increment = New Decimal(New Integer() {1, 0, 0, NumericConstants.ConstantHashValue(3174)})
        Me.GreenSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(40), NumericConstants.ConstantHashValue(336))
        Me.GreenSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.GreenSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(85), 0, 0, 0})
        Me.GreenSpinBox.Minimum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(85), 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.GreenSpinBox.Name = StringTable.GetString(2379244)
        Me.GreenSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(33), 24)
        Me.GreenSpinBox.TabIndex = NumericConstants.ConstantHashValue(14)
        Me.HintToolTip.SetToolTip(Me.GreenSpinBox, StringTable.GetString(2379553))
        Me.GreenSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(32), 0, 0, 0})
        '
        'GreenContextMenu
        '
        Me.GreenContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.GreenContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GreenMenuItem0, Me.GreenMenuItem1, Me.GreenMenuItem2, Me.GreenMenuItem3, Me.GreenMenuItem4, Me.GreenMenuItem5, Me.GreenMenuItem6, Me.GreenMenuItem7, Me.GreenMenuItem8, Me.GreenMenuItem9, Me.GreenMenuItem10, Me.GreenMenuItem11, Me.GreenMenuItem12})
        Me.GreenContextMenu.Name = StringTable.GetString(2363382)
        Me.GreenContextMenu.ShowImageMargin = False
        Me.GreenContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(821), NumericConstants.ConstantHashValue(738))
        '
        'GreenMenuItem0
        '
        Me.GreenMenuItem0.Name = StringTable.GetString(2379622)
        Me.GreenMenuItem0.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem0.Text = StringTable.GetString(2379713)
        '
        'GreenMenuItem1
        '
        Me.GreenMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem1.Name = StringTable.GetString(2379718)
        Me.GreenMenuItem1.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem1.Text = StringTable.GetString(2377971)
        '
        'GreenMenuItem2
        '
        Me.GreenMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem2.Name = StringTable.GetString(2377961)
        Me.GreenMenuItem2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem2.Text = StringTable.GetString(2377942)
        '
        'GreenMenuItem3
        '
        Me.GreenMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem3.Name = StringTable.GetString(2378037)
        Me.GreenMenuItem3.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem3.Text = StringTable.GetString(2378243)
        '
        'GreenMenuItem4
        '
        Me.GreenMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem4.Name = StringTable.GetString(2378495)
        Me.GreenMenuItem4.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem4.Text = StringTable.GetString(2376796)
        '
        'GreenMenuItem5
        '
        Me.GreenMenuItem5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem5.Name = StringTable.GetString(2376886)
        Me.GreenMenuItem5.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem5.Text = StringTable.GetString(2376865)
        '
        'GreenMenuItem6
        '
        Me.GreenMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem6.Name = StringTable.GetString(2376871)
        Me.GreenMenuItem6.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem6.Text = StringTable.GetString(2376942)
        '
        'GreenMenuItem7
        '
        Me.GreenMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.GreenMenuItem7.Name = StringTable.GetString(2491152)
        Me.GreenMenuItem7.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem7.Text = StringTable.GetString(2440053)
        '
        'GreenMenuItem8
        '
        Me.GreenMenuItem8.Name = StringTable.GetString(2491262)
        Me.GreenMenuItem8.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem8.Text = StringTable.GetString(2438181)
        '
        'GreenMenuItem9
        '
        Me.GreenMenuItem9.Name = StringTable.GetString(2497936)
        Me.GreenMenuItem9.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem9.Text = StringTable.GetString(2438302)
        '
        'GreenMenuItem10
        '
        Me.GreenMenuItem10.Name = StringTable.GetString(2497920)
        Me.GreenMenuItem10.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem10.Text = StringTable.GetString(2426422)
        '
        'GreenMenuItem11
        '
        Me.GreenMenuItem11.Name = StringTable.GetString(2497998)
        Me.GreenMenuItem11.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem11.Text = StringTable.GetString(2426385)
        '
        'GreenMenuItem12
        '
        Me.GreenMenuItem12.Name = StringTable.GetString(2498110)
        Me.GreenMenuItem12.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.GreenMenuItem12.Text = StringTable.GetString(2394179)
        '
        'RedSpinBox
        '
        Me.RedSpinBox.ContextMenuStrip = Me.PresetContextMenu
        Me.RedSpinBox.DecimalPlaces = 1
        Me.RedSpinBox.Increment = New Decimal(New Integer() {1, 0, 0, NumericConstants.ConstantHashValue(3174)})
        Me.RedSpinBox.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(336))
        Me.RedSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.RedSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(85), 0, 0, 0})
        Me.RedSpinBox.Minimum = New Decimal(New Integer() {NumericConstants.ConstantHashValue(85), 0, 0, NumericConstants.ConstantHashValue(3199)})
        Me.RedSpinBox.Name = StringTable.GetString(2498080)
        Me.RedSpinBox.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(33), 24)
        Me.RedSpinBox.TabIndex = NumericConstants.ConstantHashValue(634)
        Me.HintToolTip.SetToolTip(Me.RedSpinBox, StringTable.GetString(2498065))
        Me.RedSpinBox.Value = New Decimal(New Integer() {NumericConstants.ConstantHashValue(32), 0, 0, 0})
        '
        'PresetContextMenu
        '
        Me.PresetContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.PresetContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PresetMenuItem0, Me.LightPresetMenuItem, Me.DarkPresetMenuItem, Me.WarmPresetMenuItem, Me.CoolPresetMenuItem, Me.NeutralPresetMenuItem, Me.PresetMenuItem6, Me.PresetMenuItem7, Me.PresetMenuItem8, Me.PresetMenuItem9, Me.PresetMenuItem10, Me.PresetMenuItem11, Me.PresetMenuItem12})
        Me.PresetContextMenu.Name = StringTable.GetString(2363382)
        Me.PresetContextMenu.ShowImageMargin = False
        Me.PresetContextMenu.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(821), NumericConstants.ConstantHashValue(738))
        '
        'PresetMenuItem0
        '
        Me.PresetMenuItem0.Name = StringTable.GetString(2498126)
        Me.PresetMenuItem0.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem0.Text = StringTable.GetString(2379713)
        '
        'LightPresetMenuItem
        '
        Me.LightPresetMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LightPresetMenuItem.Name = StringTable.GetString(2498223)
        Me.LightPresetMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.LightPresetMenuItem.Text = StringTable.GetString(2377971)
        '
        'DarkPresetMenuItem
        '
        Me.DarkPresetMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DarkPresetMenuItem.Name = StringTable.GetString(2439458)
        Me.DarkPresetMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.DarkPresetMenuItem.Text = StringTable.GetString(2377942)
        '
        'WarmPresetMenuItem
        '
        Me.WarmPresetMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WarmPresetMenuItem.Name = StringTable.GetString(2439427)
        Me.WarmPresetMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.WarmPresetMenuItem.Text = StringTable.GetString(2378243)
        '
        'CoolPresetMenuItem
        '
        Me.CoolPresetMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CoolPresetMenuItem.Name = StringTable.GetString(2439558)
        Me.CoolPresetMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.CoolPresetMenuItem.Text = StringTable.GetString(2376796)
        '
        'NeutralPresetMenuItem
        '
        Me.NeutralPresetMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NeutralPresetMenuItem.Name = StringTable.GetString(2439664)
        Me.NeutralPresetMenuItem.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.NeutralPresetMenuItem.Text = StringTable.GetString(2376865)
        '
        'PresetMenuItem6
        '
        Me.PresetMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PresetMenuItem6.Name = StringTable.GetString(2439801)
        Me.PresetMenuItem6.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem6.Text = StringTable.GetString(2376942)
        '
        'PresetMenuItem7
        '
        Me.PresetMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PresetMenuItem7.Name = StringTable.GetString(2439777)
        Me.PresetMenuItem7.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem7.Text = StringTable.GetString(2440053)
        '
        'PresetMenuItem8
        '
        Me.PresetMenuItem8.Name = StringTable.GetString(2440157)
        Me.PresetMenuItem8.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem8.Text = StringTable.GetString(2438181)
        '
        'PresetMenuItem9
        '
        Me.PresetMenuItem9.Name = StringTable.GetString(2438317)
        Me.PresetMenuItem9.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem9.Text = StringTable.GetString(2438302)
        '
        'PresetMenuItem10
        '
        Me.PresetMenuItem10.Name = StringTable.GetString(2426429)
        Me.PresetMenuItem10.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem10.Text = StringTable.GetString(2426422)
        '
        'PresetMenuItem11
        '
        Me.PresetMenuItem11.Name = StringTable.GetString(2426404)
        Me.PresetMenuItem11.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem11.Text = StringTable.GetString(2426385)
        '
        'PresetMenuItem12
        '
        Me.PresetMenuItem12.Name = StringTable.GetString(2426368)
        Me.PresetMenuItem12.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(204), 24)
        Me.PresetMenuItem12.Text = StringTable.GetString(2394179)
        '
        'PickerSplitButton
        '
        Me.PickerSplitButton.AnimationSpeed = 0
        Me.PickerSplitButton.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.PickerSplitButton.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.PickerSplitButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.PickerSplitButton.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.PickerSplitButton.ColumnCount = 9
        Me.PickerSplitButton.CustomButtonShow = True
        Me.PickerSplitButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), NumericConstants.ConstantHashValue(637))
        Me.PickerSplitButton.Margin = New System.Windows.Forms.Padding(5)
        Me.PickerSplitButton.Name = StringTable.GetString(2442598)
        Me.PickerSplitButton.popupHelper = Nothing
        Me.PickerSplitButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.PickerSplitButton.TabIndex = 8
        Me.HintToolTip.SetToolTip(Me.PickerSplitButton, StringTable.GetString(2442744))
        Me.PickerSplitButton.UseVisualStyleBackColor = True
        '
        'FillColorDropDown
        '
        Me.FillColorDropDown.AnimationSpeed = 0
        Me.FillColorDropDown.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.FillColorDropDown.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.FillColorDropDown.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.FillColorDropDown.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.FillColorDropDown.ColumnCount = 9
        Me.FillColorDropDown.Image = CType(resources.GetObject(StringTable.GetString(2443081)), System.Drawing.Image)
        Me.FillColorDropDown.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(135), 11)
        Me.FillColorDropDown.Margin = New System.Windows.Forms.Padding(5)
        Me.FillColorDropDown.Name = StringTable.GetString(2443244)
        Me.FillColorDropDown.popupHelper = Nothing
        Me.FillColorDropDown.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.FillColorDropDown.TabIndex = 0
        Me.HintToolTip.SetToolTip(Me.FillColorDropDown, StringTable.GetString(2443228))
        Me.FillColorDropDown.UseVisualStyleBackColor = True
        '
        'BorderColorDropDown
        '
        Me.BorderColorDropDown.AnimationSpeed = 0
        Me.BorderColorDropDown.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.BorderColorDropDown.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.BorderColorDropDown.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.BorderColorDropDown.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.BorderColorDropDown.ColumnCount = 9
        Me.BorderColorDropDown.Image = CType(resources.GetObject(StringTable.GetString(2441311)), System.Drawing.Image)
        Me.BorderColorDropDown.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), 1)
        Me.BorderColorDropDown.Margin = New System.Windows.Forms.Padding(5)
        Me.BorderColorDropDown.Name = StringTable.GetString(2498206)
        Me.BorderColorDropDown.popupHelper = Nothing
        Me.BorderColorDropDown.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.BorderColorDropDown.TabIndex = 1
        Me.HintToolTip.SetToolTip(Me.BorderColorDropDown, StringTable.GetString(2498260))
        Me.BorderColorDropDown.UseVisualStyleBackColor = True
        '
        'ConfirmButton2
        '
        Me.ConfirmButton2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ConfirmButton2.FlatAppearance.BorderSize = 0
        Me.ConfirmButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ConfirmButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ConfirmButton2.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(271), NumericConstants.ConstantHashValue(83))
        Me.ConfirmButton2.Margin = New System.Windows.Forms.Padding(5)
        Me.ConfirmButton2.Name = StringTable.GetString(2498320)
        Me.ConfirmButton2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(116), NumericConstants.ConstantHashValue(19))
        Me.ConfirmButton2.TabIndex = 12
        Me.ConfirmButton2.Text = StringTable.GetString(2498465)
        Me.ConfirmButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HintToolTip.SetToolTip(Me.ConfirmButton2, StringTable.GetString(2498440))
        Me.ConfirmButton2.UseVisualStyleBackColor = True
        '
        'CancelButton2
        '
        Me.CancelButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CancelButton2.FlatAppearance.BorderSize = 0
        Me.CancelButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.CancelButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.CancelButton2.Location = New System.Drawing.Point(0, 5)
        Me.CancelButton2.Margin = New System.Windows.Forms.Padding(5)
        Me.CancelButton2.Name = StringTable.GetString(2496690)
        Me.CancelButton2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(116), NumericConstants.ConstantHashValue(19))
        Me.CancelButton2.TabIndex = 2
        Me.CancelButton2.Text = StringTable.GetString(2496401)
        Me.CancelButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HintToolTip.SetToolTip(Me.CancelButton2, StringTable.GetString(2496484))
        Me.CancelButton2.UseVisualStyleBackColor = True
        '
        'FillColorPreview
        '
        Me.FillColorPreview.BackColor = System.Drawing.Color.White
        Me.FillColorPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FillColorPreview.Location = New System.Drawing.Point(5, 20)
        Me.FillColorPreview.Name = StringTable.GetString(2494570)
        Me.FillColorPreview.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(45), NumericConstants.ConstantHashValue(45))
        Me.FillColorPreview.TabIndex = NumericConstants.ConstantHashValue(82)
        Me.FillColorPreview.TabStop = False
        Me.HintToolTip.SetToolTip(Me.FillColorPreview, StringTable.GetString(2372421))
        '
        'BorderColorPreview
        '
        Me.BorderColorPreview.BackColor = System.Drawing.Color.White
        Me.BorderColorPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BorderColorPreview.Location = New System.Drawing.Point(5, NumericConstants.ConstantHashValue(17))
        Me.BorderColorPreview.Name = StringTable.GetString(2372501)
        Me.BorderColorPreview.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(45), NumericConstants.ConstantHashValue(45))
        Me.BorderColorPreview.TabIndex = NumericConstants.ConstantHashValue(335)
        Me.BorderColorPreview.TabStop = False
        Me.HintToolTip.SetToolTip(Me.BorderColorPreview, StringTable.GetString(2372421))
        '
        'MoreColorsButton
        '
        Me.MoreColorsButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MoreColorsButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MoreColorsButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(221), NumericConstants.ConstantHashValue(54))
        Me.MoreColorsButton.Margin = New System.Windows.Forms.Padding(5)
        Me.MoreColorsButton.Name = StringTable.GetString(2372607)
        Me.MoreColorsButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(33), NumericConstants.ConstantHashValue(458))
        Me.MoreColorsButton.TabIndex = NumericConstants.ConstantHashValue(2153)
        Me.MoreColorsButton.Text = StringTable.GetString(2372591)
        Me.HintToolTip.SetToolTip(Me.MoreColorsButton, StringTable.GetString(2372582))
        Me.MoreColorsButton.UseVisualStyleBackColor = True
        Me.MoreColorsButton.Visible = False
        '
        'GradientSplitButton
        '
        Me.GradientSplitButton.AnimationSpeed = 0
        Me.GradientSplitButton.ButtonCount = NumericConstants.ConstantHashValue(20)
        Me.GradientSplitButton.ButtonHeight = NumericConstants.ConstantHashValue(107)
        Me.GradientSplitButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.GradientSplitButton.ButtonWidth = NumericConstants.ConstantHashValue(107)
        Me.GradientSplitButton.ColumnCount = 9
        Me.GradientSplitButton.CustomButtonShow = True
        Me.GradientSplitButton.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(249), 10)
        Me.GradientSplitButton.Margin = New System.Windows.Forms.Padding(5)
        Me.GradientSplitButton.Name = StringTable.GetString(2372557)
        Me.GradientSplitButton.popupHelper = Nothing
        Me.GradientSplitButton.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(258), NumericConstants.ConstantHashValue(20))
        Me.GradientSplitButton.TabIndex = 2
        Me.HintToolTip.SetToolTip(Me.GradientSplitButton, StringTable.GetString(2362383))
        Me.GradientSplitButton.UseVisualStyleBackColor = True
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeaderLabel.Location = New System.Drawing.Point(7, NumericConstants.ConstantHashValue(2059))
        Me.HeaderLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.HeaderLabel.Name = StringTable.GetString(2362466)
        Me.HeaderLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(170), NumericConstants.ConstantHashValue(26))
        Me.HeaderLabel.TabIndex = 9
        Me.HeaderLabel.Text = StringTable.GetString(2492021)
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Location = New System.Drawing.Point(7, NumericConstants.ConstantHashValue(732))
        Me.FooterLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.FooterLabel.Name = StringTable.GetString(2491982)
        Me.FooterLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(111), NumericConstants.ConstantHashValue(26))
        Me.FooterLabel.TabIndex = 7
        Me.FooterLabel.Text = StringTable.GetString(2422262)
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(198), NumericConstants.ConstantHashValue(817))
        Me.StatusLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.StatusLabel.Name = StringTable.GetString(2492060)
        Me.StatusLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(41), NumericConstants.ConstantHashValue(26))
        Me.StatusLabel.TabIndex = NumericConstants.ConstantHashValue(190)
        Me.StatusLabel.Text = StringTable.GetString(2492147)
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(34), NumericConstants.ConstantHashValue(817))
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.TitleLabel.Name = StringTable.GetString(2492194)
        Me.TitleLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(26))
        Me.TitleLabel.TabIndex = NumericConstants.ConstantHashValue(39)
        Me.TitleLabel.Text = StringTable.GetString(2492189)
        '
        'SidePanel
        '
        Me.SidePanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SidePanel.BackColor = System.Drawing.Color.Transparent
        Me.SidePanel.Controls.Add(Me.SwatchPictureBox)
        Me.SidePanel.Controls.Add(Me.HuePictureBox)
        Me.SidePanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(2038), NumericConstants.ConstantHashValue(458))
        Me.SidePanel.Name = StringTable.GetString(2492172)
        Me.SidePanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(28), NumericConstants.ConstantHashValue(190))
        Me.SidePanel.TabIndex = NumericConstants.ConstantHashValue(40)
        '
        'CaptionLabel
        '
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.Location = New System.Drawing.Point(7, NumericConstants.ConstantHashValue(81))
        Me.CaptionLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionLabel.Name = StringTable.GetString(2492337)
        Me.CaptionLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(33), NumericConstants.ConstantHashValue(26))
        Me.CaptionLabel.TabIndex = NumericConstants.ConstantHashValue(303)
        Me.CaptionLabel.Text = StringTable.GetString(2492358)
        '
        'FillColorLabel
        '
        Me.FillColorLabel.Location = New System.Drawing.Point(11, 0)
        Me.FillColorLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.FillColorLabel.Name = StringTable.GetString(2441724)
        Me.FillColorLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(356), NumericConstants.ConstantHashValue(26))
        Me.FillColorLabel.TabIndex = NumericConstants.ConstantHashValue(303)
        Me.FillColorLabel.Text = StringTable.GetString(2441716)
        Me.FillColorLabel.TextAlign = CType(NumericConstants.ConstantHashValue(112), System.Drawing.ContentAlignment)
        '
        'BorderColorLabel
        '
        Me.BorderColorLabel.Location = New System.Drawing.Point(17, NumericConstants.ConstantHashValue(740))
        Me.BorderColorLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.BorderColorLabel.Name = StringTable.GetString(2441704)
        Me.BorderColorLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(251), 20)
        Me.BorderColorLabel.TabIndex = NumericConstants.ConstantHashValue(336)
        Me.BorderColorLabel.Text = StringTable.GetString(2441696)
        Me.BorderColorLabel.TextAlign = CType(NumericConstants.ConstantHashValue(112), System.Drawing.ContentAlignment)
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Enabled = True
        Me.RefreshTimer.Interval = NumericConstants.ConstantHashValue(141)
        '
        'SelectionPanel
        '
        Me.SelectionPanel.Controls.Add(Me.InnerPanel)
        Me.SelectionPanel.Location = New System.Drawing.Point(5, 5)
        Me.SelectionPanel.Name = StringTable.GetString(2441680)
        Me.SelectionPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SelectionPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(145), NumericConstants.ConstantHashValue(1001))
        Me.SelectionPanel.TabIndex = 0
        '
        'InnerPanel
        '
        Me.InnerPanel.BackColor = System.Drawing.Color.White
        Me.InnerPanel.Controls.Add(Me.HeadingPanel)
        Me.InnerPanel.Controls.Add(Me.GradientPanel)
        Me.InnerPanel.Controls.Add(Me.ColorModelPanel)
        Me.InnerPanel.Controls.Add(Me.BorderColorPanel)
        Me.InnerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InnerPanel.Location = New System.Drawing.Point(1, 1)
        Me.InnerPanel.Name = StringTable.GetString(2441844)
        Me.InnerPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.InnerPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(3201), NumericConstants.ConstantHashValue(994))
        Me.InnerPanel.TabIndex = 0
        '
        'HeadingPanel
        '
        Me.HeadingPanel.Controls.Add(Me.LeftPanel)
        Me.HeadingPanel.Controls.Add(Me.RightPanel)
        Me.HeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel.LabelText = StringTable.GetString(2441810)
        Me.HeadingPanel.Location = New System.Drawing.Point(10, NumericConstants.ConstantHashValue(61))
        Me.HeadingPanel.Name = StringTable.GetString(2441796)
        Me.HeadingPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2041), NumericConstants.ConstantHashValue(3202))
        Me.HeadingPanel.TabIndex = NumericConstants.ConstantHashValue(335)
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.SidePanel)
        Me.LeftPanel.Controls.Add(Me.LeftCaptionLabel)
        Me.LeftPanel.Controls.Add(Me.ValueLabel)
        Me.LeftPanel.Controls.Add(Me.RedSpinBox)
        Me.LeftPanel.Controls.Add(Me.LeftHeading)
        Me.LeftPanel.Controls.Add(Me.HueSpinBox)
        Me.LeftPanel.Controls.Add(Me.FormatComboBox)
        Me.LeftPanel.Controls.Add(Me.GreenSpinBox)
        Me.LeftPanel.Controls.Add(Me.StatusLabel)
        Me.LeftPanel.Controls.Add(Me.MoreColorsButton)
        Me.LeftPanel.Controls.Add(Me.TitleLabel)
        Me.LeftPanel.Controls.Add(Me.CaptionLabel)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LeftPanel.Location = New System.Drawing.Point(1, NumericConstants.ConstantHashValue(293))
        Me.LeftPanel.Name = StringTable.GetString(2450127)
        Me.LeftPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1538), NumericConstants.ConstantHashValue(730))
        Me.LeftPanel.TabIndex = 4
        '
        'LeftCaptionLabel
        '
        Me.LeftCaptionLabel.AutoSize = True
        Me.LeftCaptionLabel.Location = New System.Drawing.Point(7, NumericConstants.ConstantHashValue(20))
        Me.LeftCaptionLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.LeftCaptionLabel.Name = StringTable.GetString(2450224)
        Me.LeftCaptionLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(119), NumericConstants.ConstantHashValue(26))
        Me.LeftCaptionLabel.TabIndex = NumericConstants.ConstantHashValue(10)
        Me.LeftCaptionLabel.Text = StringTable.GetString(2455561)
        '
        'LeftHeading
        '
        Me.LeftHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.LeftHeading.LabelText = StringTable.GetString(2442318)
        Me.LeftHeading.Location = New System.Drawing.Point(0, 0)
        Me.LeftHeading.Name = StringTable.GetString(2442490)
        Me.LeftHeading.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1538), 21)
        Me.LeftHeading.TabIndex = NumericConstants.ConstantHashValue(112)
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.DescriptionLabel)
        Me.RightPanel.Controls.Add(Me.Label2)
        Me.RightPanel.Controls.Add(Me.ConfirmButton2)
        Me.RightPanel.Controls.Add(Me.ColorPreviewBox)
        Me.RightPanel.Controls.Add(Me.FillColorDropDown)
        Me.RightPanel.Controls.Add(Me.ColorPanel)
        Me.RightPanel.Controls.Add(Me.HeaderLabel)
        Me.RightPanel.Controls.Add(Me.FooterLabel)
        Me.RightPanel.Controls.Add(Me.CancelButton)
        Me.RightPanel.Controls.Add(Me.ColorSpaceComboBox)
        Me.RightPanel.Controls.Add(Me.PickerSplitButton)
        Me.RightPanel.Controls.Add(Me.PaletteComboBox)
        Me.RightPanel.Controls.Add(Me.ConfirmButton)
        Me.RightPanel.Controls.Add(Me.AlphaSpinBox)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.RightPanel.Location = New System.Drawing.Point(1, 19)
        Me.RightPanel.Name = StringTable.GetString(2421799)
        Me.RightPanel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 20)
        Me.RightPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1538), NumericConstants.ConstantHashValue(160))
        Me.RightPanel.TabIndex = 3
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Location = New System.Drawing.Point(7, 21)
        Me.DescriptionLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.DescriptionLabel.Name = StringTable.GetString(2421769)
        Me.DescriptionLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(674), NumericConstants.ConstantHashValue(26))
        Me.DescriptionLabel.TabIndex = NumericConstants.ConstantHashValue(107)
        Me.DescriptionLabel.Text = StringTable.GetString(2421873)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(2774), NumericConstants.ConstantHashValue(57))
        Me.Label2.Margin = New System.Windows.Forms.Padding(5)
        Me.Label2.Name = StringTable.GetString(2421844)
        Me.Label2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(121), NumericConstants.ConstantHashValue(26))
        Me.Label2.TabIndex = 5
        Me.Label2.Text = StringTable.GetString(2422004)
        '
        'GradientPanel
        '
        Me.GradientPanel.Controls.Add(Me.GradientSplitButton)
        Me.GradientPanel.Controls.Add(Me.TitleLabel2)
        Me.GradientPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientPanel.Location = New System.Drawing.Point(10, NumericConstants.ConstantHashValue(104))
        Me.GradientPanel.Name = StringTable.GetString(2422186)
        Me.GradientPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2041), NumericConstants.ConstantHashValue(91))
        Me.GradientPanel.TabIndex = 2
        '
        'TitleLabel2
        '
        Me.TitleLabel2.AutoSize = True
        Me.TitleLabel2.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel2.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(629), 20)
        Me.TitleLabel2.Margin = New System.Windows.Forms.Padding(5)
        Me.TitleLabel2.Name = StringTable.GetString(2422270)
        Me.TitleLabel2.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(111), NumericConstants.ConstantHashValue(26))
        Me.TitleLabel2.TabIndex = 1
        Me.TitleLabel2.Text = StringTable.GetString(2422262)
        '
        'ColorModelPanel
        '
        Me.ColorModelPanel.Controls.Add(Me.ColorModelLabel)
        Me.ColorModelPanel.Controls.Add(Me.HslRadioButton)
        Me.ColorModelPanel.Controls.Add(Me.HsvRadioButton)
        Me.ColorModelPanel.Controls.Add(Me.RgbRadioButton)
        Me.ColorModelPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ColorModelPanel.Location = New System.Drawing.Point(10, NumericConstants.ConstantHashValue(248))
        Me.ColorModelPanel.Name = StringTable.GetString(2361578)
        Me.ColorModelPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2041), NumericConstants.ConstantHashValue(114))
        Me.ColorModelPanel.TabIndex = 1
        '
        'ColorModelLabel
        '
        Me.ColorModelLabel.AutoSize = True
        Me.ColorModelLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(161), 10)
        Me.ColorModelLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ColorModelLabel.Name = StringTable.GetString(2361573)
        Me.ColorModelLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(648), NumericConstants.ConstantHashValue(26))
        Me.ColorModelLabel.TabIndex = NumericConstants.ConstantHashValue(112)
        Me.ColorModelLabel.Text = StringTable.GetString(2361566)
        '
        'BorderColorPanel
        '
        Me.BorderColorPanel.Controls.Add(Me.BorderColorCaptionLabel)
        Me.BorderColorPanel.Controls.Add(Me.BorderColorDropDown)
        Me.BorderColorPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BorderColorPanel.Location = New System.Drawing.Point(10, 10)
        Me.BorderColorPanel.Name = StringTable.GetString(2361684)
        Me.BorderColorPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(2041), NumericConstants.ConstantHashValue(258))
        Me.BorderColorPanel.TabIndex = 0
        '
        'BorderColorCaptionLabel
        '
        Me.BorderColorCaptionLabel.AutoSize = True
        Me.BorderColorCaptionLabel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(161), 11)
        Me.BorderColorCaptionLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.BorderColorCaptionLabel.Name = StringTable.GetString(2365030)
        Me.BorderColorCaptionLabel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(89), NumericConstants.ConstantHashValue(26))
        Me.BorderColorCaptionLabel.TabIndex = NumericConstants.ConstantHashValue(9)
        Me.BorderColorCaptionLabel.Text = StringTable.GetString(2365089)
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Controls.Add(Me.SelectionPanel)
        Me.BackgroundPanel.Controls.Add(Me.ColorGridPanel)
        Me.BackgroundPanel.Controls.Add(Me.PreviewPanel)
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Name = StringTable.GetString(2365152)
        Me.BackgroundPanel.Padding = New System.Windows.Forms.Padding(5, 5, 0, 0)
        Me.BackgroundPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(999), NumericConstants.ConstantHashValue(549))
        Me.BackgroundPanel.TabIndex = 0
        '
        'ColorGridPanel
        '
        Me.ColorGridPanel.Controls.Add(Me.BorderColorPreview)
        Me.ColorGridPanel.Controls.Add(Me.FillColorPreview)
        Me.ColorGridPanel.Controls.Add(Me.FillColorLabel)
        Me.ColorGridPanel.Controls.Add(Me.BorderColorLabel)
        Me.ColorGridPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ColorGridPanel.Location = New System.Drawing.Point(NumericConstants.ConstantHashValue(763), 5)
        Me.ColorGridPanel.Name = StringTable.GetString(2372413)
        Me.ColorGridPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(76), NumericConstants.ConstantHashValue(1001))
        Me.ColorGridPanel.TabIndex = 1
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.ApplyButton)
        Me.PreviewPanel.Controls.Add(Me.CancelButton2)
        Me.PreviewPanel.Controls.Add(Me.DefaultButton)
        Me.PreviewPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PreviewPanel.Location = New System.Drawing.Point(5, NumericConstants.ConstantHashValue(1003))
        Me.PreviewPanel.Name = StringTable.GetString(2372373)
        Me.PreviewPanel.Size = New System.Drawing.Size(NumericConstants.ConstantHashValue(1338), NumericConstants.ConstantHashValue(108))
        Me.PreviewPanel.TabIndex = 2
        '
        'FillColorFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(NumericConstants.ConstantHashValue(999), NumericConstants.ConstantHashValue(549))
        Me.Controls.Add(Me.BackgroundPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.GetString(2372366)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringTable.GetString(2372475)
        Me.HintToolTip.SetToolTip(Me, StringTable.GetString(2372455))
        CType(Me.ColorPreviewBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorPanel.ResumeLayout(False)
        Me.ColorContextMenu.ResumeLayout(False)
        CType(Me.AlphaSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FillContextMenu.ResumeLayout(False)
        CType(Me.HueSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HueContextMenu.ResumeLayout(False)
        CType(Me.SwatchPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HuePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GreenSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GreenContextMenu.ResumeLayout(False)
        CType(Me.RedSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PresetContextMenu.ResumeLayout(False)
        CType(Me.FillColorPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BorderColorPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SidePanel.ResumeLayout(False)
        Me.SelectionPanel.ResumeLayout(False)
        Me.InnerPanel.ResumeLayout(False)
        Me.HeadingPanel.ResumeLayout(False)
        Me.HeadingPanel.PerformLayout()
        Me.LeftPanel.ResumeLayout(False)
        Me.LeftPanel.PerformLayout()
        Me.RightPanel.ResumeLayout(False)
        Me.RightPanel.PerformLayout()
        Me.GradientPanel.ResumeLayout(False)
        Me.GradientPanel.PerformLayout()
        Me.ColorModelPanel.ResumeLayout(False)
        Me.ColorModelPanel.PerformLayout()
        Me.BorderColorPanel.ResumeLayout(False)
        Me.BorderColorPanel.PerformLayout()
        Me.BackgroundPanel.ResumeLayout(False)
        Me.ColorGridPanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
