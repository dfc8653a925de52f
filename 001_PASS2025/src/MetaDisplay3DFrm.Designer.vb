<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MetaDisplay3DFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MetaDisplay3DFrm))
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.MainSplitContainer = New GALVITRO2.SplitContainerNC()
        Me.LeftBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.LeftScrollPanel = New GALVITRO2.PanelNC()
        Me.ChartControl = New Nevron.Chart.WinForm.NChartControl()
        Me.RightBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.RightScrollPanel = New GALVITRO2.PanelNC()
        Me.ScrollContentPanel = New GALVITRO2.PanelNC()
        Me.ChartHostPanel = New GALVITRO2.PanelNC()
        Me.MainTabControl = New GALVITRO2.TabControlNC()
        Me.LightingTab = New System.Windows.Forms.TabPage()
        Me.RotationPanel = New GALVITRO2.PanelNC()
        Me.RotateLabel = New GALVITRO2.LabelNC()
        Me.RotateAroundRadio = New GALVITRO2.RadioButtonNC()
        Me.StyleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.DirectionLabel = New GALVITRO2.LabelNC()
        Me.RotationModeCheck = New GALVITRO2.CheckBoxNC()
        Me.RotationRadio = New GALVITRO2.RadioButtonNC()
        Me.TiltEnabledCheck = New GALVITRO2.CheckBoxNC()
        Me.ViewerDirectionLabel = New GALVITRO2.LabelNC()
        Me.ViewerLabel = New GALVITRO2.LabelNC()
        Me.RotationHeading = New GALVITRO2.HeadingUnderline()
        Me.ZoomPanel = New GALVITRO2.PanelNC()
        Me.ZoomScrollBar = New System.Windows.Forms.HScrollBar()
        Me.ZoomLabel = New GALVITRO2.LabelNC()
        Me.ZoomSpin = New GALVITRO2.SpinBoxNC()
        Me.TimerPanel = New GALVITRO2.PanelNC()
        Me.TimerScrollBar = New System.Windows.Forms.HScrollBar()
        Me.TimerIntervalSpin = New GALVITRO2.SpinBoxNC()
        Me.ShadingTab = New System.Windows.Forms.TabPage()
        Me.LabelsPanel = New GALVITRO2.PanelNC()
        Me.ElevationCaption = New GALVITRO2.LabelNC()
        Me.ViewerCaption = New GALVITRO2.LabelNC()
        Me.ViewLabel = New GALVITRO2.LabelNC()
        Me.DepthLabel = New GALVITRO2.LabelNC()
        Me.WidthLabel = New GALVITRO2.LabelNC()
        Me.SettingsHeading = New GALVITRO2.HeadingUnderline()
        Me.ShadowValueLabel = New GALVITRO2.LabelNC()
        Me.LightPanel = New GALVITRO2.PanelNC()
        Me.ShadingScrollBar = New System.Windows.Forms.HScrollBar()
        Me.RotationSpin = New GALVITRO2.SpinBoxNC()
        Me.RotationDirectionBox = New GALVITRO2.ComboBoxNC()
        Me.RotationEnabledCheck = New GALVITRO2.CheckBoxNC()
        Me.RotationStepScrollBar = New System.Windows.Forms.HScrollBar()
        Me.ViewerRotationPanel = New GALVITRO2.PanelNC()
        Me.LightScrollBar = New System.Windows.Forms.HScrollBar()
        Me.ElevationEnabledCheck = New GALVITRO2.CheckBoxNC()
        Me.ElevationDirectionBox = New GALVITRO2.ComboBoxNC()
        Me.ElevationSpin = New GALVITRO2.SpinBoxNC()
        Me.ElevationStepScrollBar = New System.Windows.Forms.HScrollBar()
        Me.ViewerAnglePanel = New GALVITRO2.PanelNC()
        Me.ViewerLimitScrollBar = New System.Windows.Forms.HScrollBar()
        Me.ViewerRotationEnabledCheck = New GALVITRO2.CheckBoxNC()
        Me.ViewerStepScrollBar = New System.Windows.Forms.HScrollBar()
        Me.ViewerDirectionBox = New GALVITRO2.ComboBoxNC()
        Me.ViewerRotationSpin = New GALVITRO2.SpinBoxNC()
        Me.AngleTab = New System.Windows.Forms.TabPage()
        Me.ViewTabPanel = New GALVITRO2.PanelNC()
        Me.ShadowTitleLabel = New GALVITRO2.LabelNC()
        Me.LightLabel = New GALVITRO2.LabelNC()
        Me.ShadeLabel = New GALVITRO2.LabelNC()
        Me.LightHeading = New GALVITRO2.HeadingUnderline()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.AzimuthPanel = New GALVITRO2.PanelNC()
        Me.ScaleScrollBar = New System.Windows.Forms.HScrollBar()
        Me.AzimuthSpin = New GALVITRO2.SpinBoxNC()
        Me.AzimuthLabel = New GALVITRO2.LabelNC()
        Me.ScalePanel = New GALVITRO2.PanelNC()
        Me.SceneScrollBar = New System.Windows.Forms.HScrollBar()
        Me.SceneSpin = New GALVITRO2.SpinBoxNC()
        Me.ShadowLabel = New GALVITRO2.LabelNC()
        Me.SceneScalePanel = New GALVITRO2.PanelNC()
        Me.SceneScaleScrollBar = New System.Windows.Forms.HScrollBar()
        Me.SceneScaleSpin = New GALVITRO2.SpinBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ScaleTab = New System.Windows.Forms.TabPage()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.DefaultButton = New GALVITRO2.ButtonNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.ButtonHeading = New GALVITRO2.HeadingUnderline()
        Me.HeaderPanel = New GALVITRO2.PanelLabelTop()
        Me.HelpButton = New GALVITRO2.ButtonOrange()
        Me.ButtonBarPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.ApplyCheckBox = New GALVITRO2.CheckBoxNC()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FormBackPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.LeftBorderPanel.SuspendLayout()
        Me.LeftScrollPanel.SuspendLayout()
        Me.RightBorderPanel.SuspendLayout()
        Me.RightScrollPanel.SuspendLayout()
        Me.ScrollContentPanel.SuspendLayout()
        Me.ChartHostPanel.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.LightingTab.SuspendLayout()
        Me.RotationPanel.SuspendLayout()
        Me.ZoomPanel.SuspendLayout()
        CType(Me.ZoomSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TimerPanel.SuspendLayout()
        CType(Me.TimerIntervalSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShadingTab.SuspendLayout()
        Me.LabelsPanel.SuspendLayout()
        Me.LightPanel.SuspendLayout()
        CType(Me.RotationSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ViewerRotationPanel.SuspendLayout()
        CType(Me.ElevationSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ViewerAnglePanel.SuspendLayout()
        CType(Me.ViewerRotationSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AngleTab.SuspendLayout()
        Me.ViewTabPanel.SuspendLayout()
        Me.AzimuthPanel.SuspendLayout()
        CType(Me.AzimuthSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ScalePanel.SuspendLayout()
        CType(Me.SceneSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SceneScalePanel.SuspendLayout()
        CType(Me.SceneScaleSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ScaleTab.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.ButtonBarPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.AutoScroll = True
        Me.FormBackPanel.Controls.Add(Me.ContentPanel)
        Me.FormBackPanel.Controls.Add(Me.ButtonBarPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = StringTable.GetString(2248341)
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(15), 0)
        Me.FormBackPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(807), NumericConstants.GetValue(1180))
        Me.FormBackPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.Controls.Add(Me.MainSplitContainer)
        Me.ContentPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ContentPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.ContentPanel.Name = StringTable.GetString(2248442)
        Me.ContentPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(546), NumericConstants.GetValue(959))
        Me.ContentPanel.TabIndex = 2
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainer.Name = StringTable.GetString(2248582)
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LeftBorderPanel)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.RightBorderPanel)
        Me.MainSplitContainer.Size = New System.Drawing.Size(NumericConstants.GetValue(546), NumericConstants.GetValue(959))
        Me.MainSplitContainer.SplitterDistance = NumericConstants.GetValue(1302)
        Me.MainSplitContainer.SplitterWidth = NumericConstants.GetValue(15)
        Me.MainSplitContainer.TabIndex = 1
        '
        'LeftBorderPanel
        '
        Me.LeftBorderPanel.BackColor = System.Drawing.Color.Gray
        Me.LeftBorderPanel.Controls.Add(Me.LeftScrollPanel)
        Me.LeftBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftBorderPanel.Name = StringTable.GetString(2248315)
        Me.LeftBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.LeftBorderPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(546), NumericConstants.GetValue(1302))
        Me.LeftBorderPanel.TabIndex = 2
        '
        'LeftScrollPanel
        '
        Me.LeftScrollPanel.AutoScroll = True
        Me.LeftScrollPanel.BackColor = System.Drawing.Color.Gainsboro
        Me.LeftScrollPanel.Controls.Add(Me.ChartControl)
        Me.LeftScrollPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.LeftScrollPanel.Location = New System.Drawing.Point(1, 1)
        Me.LeftScrollPanel.Name = StringTable.GetString(2248292)
        Me.LeftScrollPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.LeftScrollPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(543), NumericConstants.GetValue(3145))
        Me.LeftScrollPanel.TabIndex = 2
        '
        'ChartControl
        '
        Me.ChartControl.AutoRefresh = False
        Me.ChartControl.BackColor = System.Drawing.SystemColors.Control
        Me.ChartControl.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ChartControl.ForeColor = System.Drawing.SystemColors.Control
        Me.ChartControl.InputKeys = New System.Windows.Forms.Keys(-1) {}
        Me.ChartControl.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.ChartControl.Name = StringTable.GetString(2248287)
        Me.ChartControl.Size = New System.Drawing.Size(NumericConstants.GetValue(798), NumericConstants.GetValue(1517))
        Me.ChartControl.State = CType(resources.GetObject(StringTable.GetString(2248368)), Nevron.Chart.WinForm.NState)
        Me.ChartControl.TabIndex = 1
        Me.ChartControl.Text = StringTable.GetString(2248287)
        '
        'RightBorderPanel
        '
        Me.RightBorderPanel.BackColor = System.Drawing.Color.Gray
        Me.RightBorderPanel.Controls.Add(Me.RightScrollPanel)
        Me.RightBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightBorderPanel.Name = StringTable.GetString(2259645)
        Me.RightBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.RightBorderPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(546), NumericConstants.GetValue(268))
        Me.RightBorderPanel.TabIndex = 1
        '
        'RightScrollPanel
        '
        Me.RightScrollPanel.AutoScroll = True
        Me.RightScrollPanel.BackColor = System.Drawing.Color.Gainsboro
        Me.RightScrollPanel.Controls.Add(Me.ScrollContentPanel)
        Me.RightScrollPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.RightScrollPanel.Location = New System.Drawing.Point(1, 1)
        Me.RightScrollPanel.Name = StringTable.GetString(2257795)
        Me.RightScrollPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.RightScrollPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(543), NumericConstants.GetValue(273))
        Me.RightScrollPanel.TabIndex = 2
        '
        'ScrollContentPanel
        '
        Me.ScrollContentPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ScrollContentPanel.Controls.Add(Me.ChartHostPanel)
        Me.ScrollContentPanel.Controls.Add(Me.HeaderPanel)
        Me.ScrollContentPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ScrollContentPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.ScrollContentPanel.Name = StringTable.GetString(2247693)
        Me.ScrollContentPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(798), NumericConstants.GetValue(1302))
        Me.ScrollContentPanel.TabIndex = NumericConstants.GetValue(15)
        '
        'ChartHostPanel
        '
        Me.ChartHostPanel.BackColor = System.Drawing.Color.White
        Me.ChartHostPanel.Controls.Add(Me.MainTabControl)
        Me.ChartHostPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ChartHostPanel.Location = New System.Drawing.Point(0, NumericConstants.GetValue(108))
        Me.ChartHostPanel.Name = StringTable.GetString(2248025)
        Me.ChartHostPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(4))
        Me.ChartHostPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(801), NumericConstants.GetValue(3175))
        Me.ChartHostPanel.TabIndex = 1
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.LightingTab)
        Me.MainTabControl.Controls.Add(Me.ShadingTab)
        Me.MainTabControl.Controls.Add(Me.AngleTab)
        Me.MainTabControl.Controls.Add(Me.ScaleTab)
        Me.MainTabControl.Location = New System.Drawing.Point(NumericConstants.GetValue(4), NumericConstants.GetValue(4))
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), NumericConstants.GetValue(12), NumericConstants.GetValue(12), NumericConstants.GetValue(4))
        Me.MainTabControl.Name = StringTable.GetString(2248018)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(NumericConstants.GetValue(566), NumericConstants.GetValue(1105))
        Me.MainTabControl.TabIndex = NumericConstants.GetValue(4464)
        '
        'LightingTab
        '
        Me.LightingTab.Controls.Add(Me.RotationPanel)
        Me.LightingTab.Location = New System.Drawing.Point(NumericConstants.GetValue(7), NumericConstants.GetValue(88))
        Me.LightingTab.Name = StringTable.GetString(2119658)
        Me.LightingTab.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.LightingTab.Size = New System.Drawing.Size(NumericConstants.GetValue(553), NumericConstants.GetValue(1880))
        Me.LightingTab.TabIndex = 0
        Me.LightingTab.Text = StringTable.GetString(2119651)
        Me.LightingTab.UseVisualStyleBackColor = True
        '
        'RotationPanel
        '
        Me.RotationPanel.Controls.Add(Me.RotateLabel)
        Me.RotationPanel.Controls.Add(Me.RotateAroundRadio)
        Me.RotationPanel.Controls.Add(Me.StyleCheckBox)
        Me.RotationPanel.Controls.Add(Me.DirectionLabel)
        Me.RotationPanel.Controls.Add(Me.RotationModeCheck)
        Me.RotationPanel.Controls.Add(Me.RotationRadio)
        Me.RotationPanel.Controls.Add(Me.TiltEnabledCheck)
        Me.RotationPanel.Controls.Add(Me.ViewerDirectionLabel)
        Me.RotationPanel.Controls.Add(Me.ViewerLabel)
        Me.RotationPanel.Controls.Add(Me.RotationHeading)
        Me.RotationPanel.Controls.Add(Me.ZoomPanel)
        Me.RotationPanel.Controls.Add(Me.TimerPanel)
        Me.RotationPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.RotationPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.RotationPanel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.RotationPanel.Name = StringTable.GetString(2142553)
        Me.RotationPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(636))
        Me.RotationPanel.TabIndex = NumericConstants.GetValue(3277)
        '
        'RotateLabel
        '
        Me.RotateLabel.AutoSize = True
        Me.RotateLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(82), NumericConstants.GetValue(340))
        Me.RotateLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.RotateLabel.Name = StringTable.GetString(2137184)
        Me.RotateLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(108), NumericConstants.GetValue(26))
        Me.RotateLabel.TabIndex = NumericConstants.GetValue(4464)
        Me.RotateLabel.Text = StringTable.GetString(2136141)
        '
        'RotateAroundRadio
        '
        Me.RotateAroundRadio.AutoSize = True
        Me.RotateAroundRadio.Location = New System.Drawing.Point(NumericConstants.GetValue(271), NumericConstants.GetValue(9))
        Me.RotateAroundRadio.Name = StringTable.GetString(2177600)
        Me.RotateAroundRadio.Size = New System.Drawing.Size(NumericConstants.GetValue(118), NumericConstants.GetValue(65))
        Me.RotateAroundRadio.TabIndex = 2
        Me.RotateAroundRadio.TabStop = True
        Me.RotateAroundRadio.Text = StringTable.GetString(2210822)
        Me.RotateAroundRadio.UseVisualStyleBackColor = True
        '
        'StyleCheckBox
        '
        Me.StyleCheckBox.AutoSize = True
        Me.StyleCheckBox.Location = New System.Drawing.Point(NumericConstants.GetValue(336), NumericConstants.GetValue(103))
        Me.StyleCheckBox.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.StyleCheckBox.Name = StringTable.GetString(2210963)
        Me.StyleCheckBox.Size = New System.Drawing.Size(NumericConstants.GetValue(57), NumericConstants.GetValue(65))
        Me.StyleCheckBox.TabIndex = NumericConstants.GetValue(12)
        Me.StyleCheckBox.Tag = StringTable.GetString(2211032)
        Me.StyleCheckBox.Text = StringTable.GetString(2211187)
        Me.StyleCheckBox.UseVisualStyleBackColor = True
        '
        'DirectionLabel
        '
        Me.DirectionLabel.AutoSize = True
        Me.DirectionLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(105))
        Me.DirectionLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.DirectionLabel.Name = StringTable.GetString(2210568)
        Me.DirectionLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(104), NumericConstants.GetValue(26))
        Me.DirectionLabel.TabIndex = NumericConstants.GetValue(1784)
        Me.DirectionLabel.Text = StringTable.GetString(2210723)
        '
        'RotationModeCheck
        '
        Me.RotationModeCheck.AutoSize = True
        Me.RotationModeCheck.ForeColor = System.Drawing.Color.Black
        Me.RotationModeCheck.Location = New System.Drawing.Point(NumericConstants.GetValue(1562), NumericConstants.GetValue(634))
        Me.RotationModeCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.RotationModeCheck.Name = StringTable.GetString(2208831)
        Me.RotationModeCheck.Size = New System.Drawing.Size(NumericConstants.GetValue(117), NumericConstants.GetValue(65))
        Me.RotationModeCheck.TabIndex = NumericConstants.GetValue(8)
        Me.RotationModeCheck.Tag = StringTable.GetString(2125733)
        Me.RotationModeCheck.Text = StringTable.GetString(2208839)
        Me.RotationModeCheck.UseVisualStyleBackColor = True
        '
        'RotationRadio
        '
        Me.RotationRadio.AutoSize = True
        Me.RotationRadio.Location = New System.Drawing.Point(NumericConstants.GetValue(303), NumericConstants.GetValue(9))
        Me.RotationRadio.Name = StringTable.GetString(2209146)
        Me.RotationRadio.Size = New System.Drawing.Size(NumericConstants.GetValue(118), NumericConstants.GetValue(65))
        Me.RotationRadio.TabIndex = 1
        Me.RotationRadio.TabStop = True
        Me.RotationRadio.Text = StringTable.GetString(2224660)
        Me.RotationRadio.UseVisualStyleBackColor = True
        '
        'TiltEnabledCheck
        '
        Me.TiltEnabledCheck.AutoSize = True
        Me.TiltEnabledCheck.ForeColor = System.Drawing.Color.Black
        Me.TiltEnabledCheck.Location = New System.Drawing.Point(NumericConstants.GetValue(1562), NumericConstants.GetValue(215))
        Me.TiltEnabledCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.TiltEnabledCheck.Name = StringTable.GetString(2224649)
        Me.TiltEnabledCheck.Size = New System.Drawing.Size(NumericConstants.GetValue(50), NumericConstants.GetValue(65))
        Me.TiltEnabledCheck.TabIndex = NumericConstants.GetValue(6)
        Me.TiltEnabledCheck.Tag = StringTable.GetString(2125733)
        Me.TiltEnabledCheck.Text = StringTable.GetString(2224785)
        Me.TiltEnabledCheck.UseVisualStyleBackColor = True
        '
        'ViewerDirectionLabel
        '
        Me.ViewerDirectionLabel.AutoSize = True
        Me.ViewerDirectionLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(104))
        Me.ViewerDirectionLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ViewerDirectionLabel.Name = StringTable.GetString(2215583)
        Me.ViewerDirectionLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(108), NumericConstants.GetValue(26))
        Me.ViewerDirectionLabel.TabIndex = NumericConstants.GetValue(3184)
        Me.ViewerDirectionLabel.Text = StringTable.GetString(2215675)
        '
        'ViewerLabel
        '
        Me.ViewerLabel.AutoSize = True
        Me.ViewerLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(10))
        Me.ViewerLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ViewerLabel.Name = StringTable.GetString(2215665)
        Me.ViewerLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(203), NumericConstants.GetValue(26))
        Me.ViewerLabel.TabIndex = NumericConstants.GetValue(1782)
        Me.ViewerLabel.Text = StringTable.GetString(2219196)
        '
        'RotationHeading
        '
        Me.RotationHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.RotationHeading.LabelText = StringTable.GetString(2119651)
        Me.RotationHeading.Location = New System.Drawing.Point(0, 0)
        Me.RotationHeading.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.RotationHeading.Name = StringTable.GetString(2240307)
        Me.RotationHeading.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(41))
        Me.RotationHeading.TabIndex = NumericConstants.GetValue(309)
        '
        'ZoomPanel
        '
        Me.ZoomPanel.Controls.Add(Me.ZoomScrollBar)
        Me.ZoomPanel.Controls.Add(Me.ZoomLabel)
        Me.ZoomPanel.Controls.Add(Me.ZoomSpin)
        Me.ZoomPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(82), NumericConstants.GetValue(1000))
        Me.ZoomPanel.Name = StringTable.GetString(2125440)
        Me.ZoomPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(69), NumericConstants.GetValue(107))
        Me.ZoomPanel.TabIndex = NumericConstants.GetValue(7)
        '
        'ZoomScrollBar
        '
        Me.ZoomScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.ZoomScrollBar.Maximum = NumericConstants.GetValue(735)
        Me.ZoomScrollBar.Name = StringTable.GetString(2125514)
        Me.ZoomScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.ZoomScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.ZoomScrollBar.TabIndex = 1
        Me.ZoomScrollBar.TabStop = True
        Me.ZoomScrollBar.Value = NumericConstants.GetValue(149)
        '
        'ZoomLabel
        '
        Me.ZoomLabel.AutoSize = True
        Me.ZoomLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(562), NumericConstants.GetValue(15))
        Me.ZoomLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ZoomLabel.Name = StringTable.GetString(2125510)
        Me.ZoomLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(65), NumericConstants.GetValue(26))
        Me.ZoomLabel.TabIndex = NumericConstants.GetValue(1756)
        Me.ZoomLabel.Text = StringTable.GetString(2102222)
        '
        'ZoomSpin
        '
        Me.ZoomSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.ZoomSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(4))
        Me.ZoomSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(541), 0, 0, 0})
        Me.ZoomSpin.Name = StringTable.GetString(2125598)
        Me.ZoomSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.ZoomSpin.TabIndex = 2
        Me.ZoomSpin.Tag = StringTable.GetString(2088606)
        Me.ZoomSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(149), 0, 0, 0})
        '
        'TimerPanel
        '
        Me.TimerPanel.Controls.Add(Me.TimerScrollBar)
        Me.TimerPanel.Controls.Add(Me.TimerIntervalSpin)
        Me.TimerPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(82), NumericConstants.GetValue(38))
        Me.TimerPanel.Name = StringTable.GetString(2125578)
        Me.TimerPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(69), NumericConstants.GetValue(107))
        Me.TimerPanel.TabIndex = NumericConstants.GetValue(15)
        '
        'TimerScrollBar
        '
        Me.TimerScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.TimerScrollBar.Maximum = NumericConstants.GetValue(191)
        Me.TimerScrollBar.Name = StringTable.GetString(2125681)
        Me.TimerScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.TimerScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.TimerScrollBar.TabIndex = 1
        Me.TimerScrollBar.TabStop = True
        Me.TimerScrollBar.Value = NumericConstants.GetValue(206)
        '
        'TimerIntervalSpin
        '
        Me.TimerIntervalSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.TimerIntervalSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.TimerIntervalSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(191), 0, 0, 0})
        Me.TimerIntervalSpin.Name = StringTable.GetString(2083338)
        Me.TimerIntervalSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.TimerIntervalSpin.TabIndex = 2
        Me.TimerIntervalSpin.Tag = StringTable.GetString(2088606)
        Me.TimerIntervalSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(206), 0, 0, 0})
        '
        'ShadingTab
        '
        Me.ShadingTab.Controls.Add(Me.LabelsPanel)
        Me.ShadingTab.Location = New System.Drawing.Point(NumericConstants.GetValue(7), NumericConstants.GetValue(88))
        Me.ShadingTab.Name = StringTable.GetString(2088594)
        Me.ShadingTab.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.ShadingTab.Size = New System.Drawing.Size(NumericConstants.GetValue(553), NumericConstants.GetValue(1880))
        Me.ShadingTab.TabIndex = 1
        Me.ShadingTab.Text = StringTable.GetString(2088757)
        Me.ShadingTab.UseVisualStyleBackColor = True
        '
        'LabelsPanel
        '
        Me.LabelsPanel.Controls.Add(Me.ElevationCaption)
        Me.LabelsPanel.Controls.Add(Me.ViewerCaption)
        Me.LabelsPanel.Controls.Add(Me.ViewLabel)
        Me.LabelsPanel.Controls.Add(Me.DepthLabel)
        Me.LabelsPanel.Controls.Add(Me.WidthLabel)
        Me.LabelsPanel.Controls.Add(Me.SettingsHeading)
        Me.LabelsPanel.Controls.Add(Me.ShadowValueLabel)
        Me.LabelsPanel.Controls.Add(Me.LightPanel)
        Me.LabelsPanel.Controls.Add(Me.ViewerRotationPanel)
        Me.LabelsPanel.Controls.Add(Me.ViewerAnglePanel)
        Me.LabelsPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.LabelsPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.LabelsPanel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.LabelsPanel.Name = StringTable.GetString(2088824)
        Me.LabelsPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(636))
        Me.LabelsPanel.TabIndex = NumericConstants.GetValue(3276)
        '
        'ElevationCaption
        '
        Me.ElevationCaption.AutoSize = True
        Me.ElevationCaption.Location = New System.Drawing.Point(NumericConstants.GetValue(1161), NumericConstants.GetValue(9))
        Me.ElevationCaption.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ElevationCaption.Name = StringTable.GetString(2148948)
        Me.ElevationCaption.Size = New System.Drawing.Size(NumericConstants.GetValue(119), NumericConstants.GetValue(26))
        Me.ElevationCaption.TabIndex = NumericConstants.GetValue(1763)
        Me.ElevationCaption.Text = StringTable.GetString(2149049)
        '
        'ViewerCaption
        '
        Me.ViewerCaption.AutoSize = True
        Me.ViewerCaption.Location = New System.Drawing.Point(NumericConstants.GetValue(155), NumericConstants.GetValue(9))
        Me.ViewerCaption.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ViewerCaption.Name = StringTable.GetString(2149045)
        Me.ViewerCaption.Size = New System.Drawing.Size(NumericConstants.GetValue(91), NumericConstants.GetValue(26))
        Me.ViewerCaption.TabIndex = NumericConstants.GetValue(4464)
        Me.ViewerCaption.Text = StringTable.GetString(2149000)
        '
        'ViewLabel
        '
        Me.ViewLabel.AutoSize = True
        Me.ViewLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(16))
        Me.ViewLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ViewLabel.Name = StringTable.GetString(2148995)
        Me.ViewLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(768), NumericConstants.GetValue(26))
        Me.ViewLabel.TabIndex = NumericConstants.GetValue(1783)
        Me.ViewLabel.Text = StringTable.GetString(2149102)
        '
        'DepthLabel
        '
        Me.DepthLabel.AutoSize = True
        Me.DepthLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(252))
        Me.DepthLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.DepthLabel.Name = StringTable.GetString(2149230)
        Me.DepthLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(92), NumericConstants.GetValue(26))
        Me.DepthLabel.TabIndex = NumericConstants.GetValue(1782)
        Me.DepthLabel.Text = StringTable.GetString(2177580)
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(97))
        Me.WidthLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.WidthLabel.Name = StringTable.GetString(2177575)
        Me.WidthLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(206), NumericConstants.GetValue(26))
        Me.WidthLabel.TabIndex = NumericConstants.GetValue(1781)
        Me.WidthLabel.Text = StringTable.GetString(2177558)
        '
        'SettingsHeading
        '
        Me.SettingsHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.SettingsHeading.LabelText = StringTable.GetString(2088757)
        Me.SettingsHeading.Location = New System.Drawing.Point(0, 0)
        Me.SettingsHeading.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.SettingsHeading.Name = StringTable.GetString(2226374)
        Me.SettingsHeading.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(41))
        Me.SettingsHeading.TabIndex = NumericConstants.GetValue(309)
        '
        'ShadowValueLabel
        '
        Me.ShadowValueLabel.AutoSize = True
        Me.ShadowValueLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(16), NumericConstants.GetValue(9))
        Me.ShadowValueLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ShadowValueLabel.Name = StringTable.GetString(2203482)
        Me.ShadowValueLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(108), NumericConstants.GetValue(26))
        Me.ShadowValueLabel.TabIndex = NumericConstants.GetValue(3275)
        Me.ShadowValueLabel.Text = StringTable.GetString(2136141)
        '
        'LightPanel
        '
        Me.LightPanel.Controls.Add(Me.ShadingScrollBar)
        Me.LightPanel.Controls.Add(Me.RotationSpin)
        Me.LightPanel.Controls.Add(Me.RotationDirectionBox)
        Me.LightPanel.Controls.Add(Me.RotationEnabledCheck)
        Me.LightPanel.Controls.Add(Me.RotationStepScrollBar)
        Me.LightPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(16), NumericConstants.GetValue(119))
        Me.LightPanel.Name = StringTable.GetString(2203365)
        Me.LightPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(1178), NumericConstants.GetValue(107))
        Me.LightPanel.TabIndex = 1
        '
        'ShadingScrollBar
        '
        Me.ShadingScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.ShadingScrollBar.Maximum = NumericConstants.GetValue(125)
        Me.ShadingScrollBar.Minimum = NumericConstants.GetValue(4281)
        Me.ShadingScrollBar.Name = StringTable.GetString(2223995)
        Me.ShadingScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.ShadingScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.ShadingScrollBar.TabIndex = 1
        Me.ShadingScrollBar.TabStop = True
        '
        'RotationSpin
        '
        Me.RotationSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.RotationSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.RotationSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(125), 0, 0, 0})
        Me.RotationSpin.Minimum = New Decimal(New Integer() {NumericConstants.GetValue(125), 0, 0, NumericConstants.GetValue(3199)})
        Me.RotationSpin.Name = StringTable.GetString(2203343)
        Me.RotationSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.RotationSpin.TabIndex = 2
        Me.RotationSpin.Tag = StringTable.GetString(2088606)
        Me.RotationSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(147), 0, 0, NumericConstants.GetValue(3199)})
        '
        'RotationDirectionBox
        '
        Me.RotationDirectionBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RotationDirectionBox.FormattingEnabled = True
        Me.RotationDirectionBox.Items.AddRange(New Object() {StringTable.GetString(2127415), StringTable.GetString(2117465)})
        Me.RotationDirectionBox.Location = New System.Drawing.Point(NumericConstants.GetValue(1537), NumericConstants.GetValue(12))
        Me.RotationDirectionBox.Name = StringTable.GetString(2232363)
        Me.RotationDirectionBox.Size = New System.Drawing.Size(NumericConstants.GetValue(252), NumericConstants.GetValue(87))
        Me.RotationDirectionBox.TabIndex = NumericConstants.GetValue(7)
        '
        'RotationEnabledCheck
        '
        Me.RotationEnabledCheck.AutoSize = True
        Me.RotationEnabledCheck.ForeColor = System.Drawing.Color.Black
        Me.RotationEnabledCheck.Location = New System.Drawing.Point(NumericConstants.GetValue(1533), NumericConstants.GetValue(15))
        Me.RotationEnabledCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.RotationEnabledCheck.Name = StringTable.GetString(2259259)
        Me.RotationEnabledCheck.Size = New System.Drawing.Size(NumericConstants.GetValue(203), NumericConstants.GetValue(65))
        Me.RotationEnabledCheck.TabIndex = NumericConstants.GetValue(12)
        Me.RotationEnabledCheck.Tag = StringTable.GetString(2125733)
        Me.RotationEnabledCheck.Text = StringTable.GetString(2125808)
        Me.RotationEnabledCheck.UseVisualStyleBackColor = True
        '
        'RotationStepScrollBar
        '
        Me.RotationStepScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(139), 2)
        Me.RotationStepScrollBar.Maximum = NumericConstants.GetValue(88)
        Me.RotationStepScrollBar.Minimum = 1
        Me.RotationStepScrollBar.Name = StringTable.GetString(2259432)
        Me.RotationStepScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(45), NumericConstants.GetValue(88))
        Me.RotationStepScrollBar.TabIndex = NumericConstants.GetValue(15)
        Me.RotationStepScrollBar.TabStop = True
        Me.RotationStepScrollBar.Value = 1
        '
        'ViewerRotationPanel
        '
        Me.ViewerRotationPanel.Controls.Add(Me.LightScrollBar)
        Me.ViewerRotationPanel.Controls.Add(Me.ElevationEnabledCheck)
        Me.ViewerRotationPanel.Controls.Add(Me.ElevationDirectionBox)
        Me.ViewerRotationPanel.Controls.Add(Me.ElevationSpin)
        Me.ViewerRotationPanel.Controls.Add(Me.ElevationStepScrollBar)
        Me.ViewerRotationPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(16), NumericConstants.GetValue(1326))
        Me.ViewerRotationPanel.Name = StringTable.GetString(2259397)
        Me.ViewerRotationPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(1178), NumericConstants.GetValue(107))
        Me.ViewerRotationPanel.TabIndex = 2
        '
        'LightScrollBar
        '
        Me.LightScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.LightScrollBar.Maximum = NumericConstants.GetValue(125)
        Me.LightScrollBar.Minimum = NumericConstants.GetValue(4281)
        Me.LightScrollBar.Name = StringTable.GetString(2125657)
        Me.LightScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.LightScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.LightScrollBar.TabIndex = 1
        Me.LightScrollBar.TabStop = True
        Me.LightScrollBar.Value = NumericConstants.GetValue(4465)
        '
        'ElevationEnabledCheck
        '
        Me.ElevationEnabledCheck.AutoSize = True
        Me.ElevationEnabledCheck.ForeColor = System.Drawing.Color.Black
        Me.ElevationEnabledCheck.Location = New System.Drawing.Point(NumericConstants.GetValue(1533), NumericConstants.GetValue(15))
        Me.ElevationEnabledCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ElevationEnabledCheck.Name = StringTable.GetString(2125757)
        Me.ElevationEnabledCheck.Size = New System.Drawing.Size(NumericConstants.GetValue(203), NumericConstants.GetValue(65))
        Me.ElevationEnabledCheck.TabIndex = NumericConstants.GetValue(12)
        Me.ElevationEnabledCheck.Tag = StringTable.GetString(2125733)
        Me.ElevationEnabledCheck.Text = StringTable.GetString(2125808)
        Me.ElevationEnabledCheck.UseVisualStyleBackColor = True
        '
        'ElevationDirectionBox
        '
        Me.ElevationDirectionBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ElevationDirectionBox.FormattingEnabled = True
        Me.ElevationDirectionBox.Items.AddRange(New Object() {StringTable.GetString(2127415), StringTable.GetString(2117465)})
        Me.ElevationDirectionBox.Location = New System.Drawing.Point(NumericConstants.GetValue(1537), NumericConstants.GetValue(12))
        Me.ElevationDirectionBox.Name = StringTable.GetString(2117530)
        Me.ElevationDirectionBox.Size = New System.Drawing.Size(NumericConstants.GetValue(252), NumericConstants.GetValue(87))
        Me.ElevationDirectionBox.TabIndex = NumericConstants.GetValue(7)
        '
        'ElevationSpin
        '
        Me.ElevationSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.ElevationSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.ElevationSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(125), 0, 0, 0})
        Me.ElevationSpin.Minimum = New Decimal(New Integer() {NumericConstants.GetValue(125), 0, 0, NumericConstants.GetValue(3199)})
        Me.ElevationSpin.Name = StringTable.GetString(2117595)
        Me.ElevationSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.ElevationSpin.TabIndex = 2
        Me.ElevationSpin.Tag = StringTable.GetString(2088606)
        Me.ElevationSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(107), 0, 0, 0})
        '
        'ElevationStepScrollBar
        '
        Me.ElevationStepScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(139), 2)
        Me.ElevationStepScrollBar.Maximum = NumericConstants.GetValue(88)
        Me.ElevationStepScrollBar.Minimum = 1
        Me.ElevationStepScrollBar.Name = StringTable.GetString(2119566)
        Me.ElevationStepScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(45), NumericConstants.GetValue(88))
        Me.ElevationStepScrollBar.TabIndex = NumericConstants.GetValue(15)
        Me.ElevationStepScrollBar.TabStop = True
        Me.ElevationStepScrollBar.Value = 1
        '
        'ViewerAnglePanel
        '
        Me.ViewerAnglePanel.Controls.Add(Me.ViewerLimitScrollBar)
        Me.ViewerAnglePanel.Controls.Add(Me.ViewerRotationEnabledCheck)
        Me.ViewerAnglePanel.Controls.Add(Me.ViewerStepScrollBar)
        Me.ViewerAnglePanel.Controls.Add(Me.ViewerDirectionBox)
        Me.ViewerAnglePanel.Controls.Add(Me.ViewerRotationSpin)
        Me.ViewerAnglePanel.Location = New System.Drawing.Point(NumericConstants.GetValue(16), NumericConstants.GetValue(816))
        Me.ViewerAnglePanel.Name = StringTable.GetString(2224413)
        Me.ViewerAnglePanel.Size = New System.Drawing.Size(NumericConstants.GetValue(1178), NumericConstants.GetValue(107))
        Me.ViewerAnglePanel.TabIndex = NumericConstants.GetValue(12)
        '
        'ViewerLimitScrollBar
        '
        Me.ViewerLimitScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.ViewerLimitScrollBar.Maximum = NumericConstants.GetValue(125)
        Me.ViewerLimitScrollBar.Minimum = NumericConstants.GetValue(4281)
        Me.ViewerLimitScrollBar.Name = StringTable.GetString(2224390)
        Me.ViewerLimitScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.ViewerLimitScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.ViewerLimitScrollBar.TabIndex = 1
        Me.ViewerLimitScrollBar.TabStop = True
        '
        'ViewerRotationEnabledCheck
        '
        Me.ViewerRotationEnabledCheck.AutoSize = True
        Me.ViewerRotationEnabledCheck.ForeColor = System.Drawing.Color.Black
        Me.ViewerRotationEnabledCheck.Location = New System.Drawing.Point(NumericConstants.GetValue(1533), NumericConstants.GetValue(15))
        Me.ViewerRotationEnabledCheck.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ViewerRotationEnabledCheck.Name = StringTable.GetString(2224464)
        Me.ViewerRotationEnabledCheck.Size = New System.Drawing.Size(NumericConstants.GetValue(203), NumericConstants.GetValue(65))
        Me.ViewerRotationEnabledCheck.TabIndex = NumericConstants.GetValue(12)
        Me.ViewerRotationEnabledCheck.Tag = StringTable.GetString(2125733)
        Me.ViewerRotationEnabledCheck.Text = StringTable.GetString(2125808)
        Me.ViewerRotationEnabledCheck.UseVisualStyleBackColor = True
        '
        'ViewerStepScrollBar
        '
        Me.ViewerStepScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(139), 2)
        Me.ViewerStepScrollBar.Maximum = NumericConstants.GetValue(88)
        Me.ViewerStepScrollBar.Minimum = 1
        Me.ViewerStepScrollBar.Name = StringTable.GetString(2224681)
        Me.ViewerStepScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(45), NumericConstants.GetValue(88))
        Me.ViewerStepScrollBar.TabIndex = NumericConstants.GetValue(15)
        Me.ViewerStepScrollBar.TabStop = True
        Me.ViewerStepScrollBar.Value = 1
        '
        'ViewerDirectionBox
        '
        Me.ViewerDirectionBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ViewerDirectionBox.FormattingEnabled = True
        Me.ViewerDirectionBox.Items.AddRange(New Object() {StringTable.GetString(2127415), StringTable.GetString(2117465)})
        Me.ViewerDirectionBox.Location = New System.Drawing.Point(NumericConstants.GetValue(1537), NumericConstants.GetValue(12))
        Me.ViewerDirectionBox.Name = StringTable.GetString(2225850)
        Me.ViewerDirectionBox.Size = New System.Drawing.Size(NumericConstants.GetValue(252), NumericConstants.GetValue(87))
        Me.ViewerDirectionBox.TabIndex = NumericConstants.GetValue(7)
        '
        'ViewerRotationSpin
        '
        Me.ViewerRotationSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.ViewerRotationSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.ViewerRotationSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(125), 0, 0, 0})
        Me.ViewerRotationSpin.Minimum = New Decimal(New Integer() {NumericConstants.GetValue(125), 0, 0, NumericConstants.GetValue(3199)})
        Me.ViewerRotationSpin.Name = StringTable.GetString(2225953)
        Me.ViewerRotationSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.ViewerRotationSpin.TabIndex = 2
        Me.ViewerRotationSpin.Tag = StringTable.GetString(2088606)
        '
        'AngleTab
        '
        Me.AngleTab.Controls.Add(Me.ViewTabPanel)
        Me.AngleTab.Location = New System.Drawing.Point(NumericConstants.GetValue(7), NumericConstants.GetValue(88))
        Me.AngleTab.Name = StringTable.GetString(2226098)
        Me.AngleTab.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.AngleTab.Size = New System.Drawing.Size(NumericConstants.GetValue(553), NumericConstants.GetValue(1880))
        Me.AngleTab.TabIndex = 2
        Me.AngleTab.Text = StringTable.GetString(2203199)
        Me.AngleTab.UseVisualStyleBackColor = True
        '
        'ViewTabPanel
        '
        Me.ViewTabPanel.AutoSize = True
        Me.ViewTabPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ViewTabPanel.Controls.Add(Me.ShadowTitleLabel)
        Me.ViewTabPanel.Controls.Add(Me.LightLabel)
        Me.ViewTabPanel.Controls.Add(Me.ShadeLabel)
        Me.ViewTabPanel.Controls.Add(Me.LightHeading)
        Me.ViewTabPanel.Controls.Add(Me.TitleLabel)
        Me.ViewTabPanel.Controls.Add(Me.AzimuthPanel)
        Me.ViewTabPanel.Controls.Add(Me.ScalePanel)
        Me.ViewTabPanel.Controls.Add(Me.SceneScalePanel)
        Me.ViewTabPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ViewTabPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.ViewTabPanel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ViewTabPanel.Name = StringTable.GetString(2195748)
        Me.ViewTabPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(636))
        Me.ViewTabPanel.TabIndex = NumericConstants.GetValue(3277)
        '
        'ShadowTitleLabel
        '
        Me.ShadowTitleLabel.AutoSize = True
        Me.ShadowTitleLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(1326), NumericConstants.GetValue(9))
        Me.ShadowTitleLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ShadowTitleLabel.Name = StringTable.GetString(2195832)
        Me.ShadowTitleLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(108), NumericConstants.GetValue(26))
        Me.ShadowTitleLabel.TabIndex = NumericConstants.GetValue(4464)
        Me.ShadowTitleLabel.Text = StringTable.GetString(2136141)
        '
        'LightLabel
        '
        Me.LightLabel.AutoSize = True
        Me.LightLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(16))
        Me.LightLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.LightLabel.Name = StringTable.GetString(2195902)
        Me.LightLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(251), NumericConstants.GetValue(26))
        Me.LightLabel.TabIndex = NumericConstants.GetValue(1789)
        Me.LightLabel.Text = StringTable.GetString(2195852)
        '
        'ShadeLabel
        '
        Me.ShadeLabel.AutoSize = True
        Me.ShadeLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(252))
        Me.ShadeLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ShadeLabel.Name = StringTable.GetString(2195847)
        Me.ShadeLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(89), NumericConstants.GetValue(26))
        Me.ShadeLabel.TabIndex = NumericConstants.GetValue(1787)
        Me.ShadeLabel.Text = StringTable.GetString(2195981)
        '
        'LightHeading
        '
        Me.LightHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.LightHeading.LabelText = StringTable.GetString(2203199)
        Me.LightHeading.Location = New System.Drawing.Point(0, 0)
        Me.LightHeading.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.LightHeading.Name = StringTable.GetString(2203146)
        Me.LightHeading.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(41))
        Me.LightHeading.TabIndex = NumericConstants.GetValue(309)
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(97))
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.TitleLabel.Name = StringTable.GetString(2203214)
        Me.TitleLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(214), NumericConstants.GetValue(26))
        Me.TitleLabel.TabIndex = NumericConstants.GetValue(1788)
        Me.TitleLabel.Text = StringTable.GetString(2106046)
        '
        'AzimuthPanel
        '
        Me.AzimuthPanel.Controls.Add(Me.ScaleScrollBar)
        Me.AzimuthPanel.Controls.Add(Me.AzimuthSpin)
        Me.AzimuthPanel.Controls.Add(Me.AzimuthLabel)
        Me.AzimuthPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(1326), NumericConstants.GetValue(119))
        Me.AzimuthPanel.Name = StringTable.GetString(2106025)
        Me.AzimuthPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(69), NumericConstants.GetValue(107))
        Me.AzimuthPanel.TabIndex = 1
        '
        'ScaleScrollBar
        '
        Me.ScaleScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.ScaleScrollBar.Maximum = NumericConstants.GetValue(735)
        Me.ScaleScrollBar.Minimum = 1
        Me.ScaleScrollBar.Name = StringTable.GetString(2106021)
        Me.ScaleScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.ScaleScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.ScaleScrollBar.TabIndex = 1
        Me.ScaleScrollBar.TabStop = True
        Me.ScaleScrollBar.Value = NumericConstants.GetValue(149)
        '
        'AzimuthSpin
        '
        Me.AzimuthSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.AzimuthSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.AzimuthSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(735), 0, 0, 0})
        Me.AzimuthSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AzimuthSpin.Name = StringTable.GetString(2106130)
        Me.AzimuthSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.AzimuthSpin.TabIndex = 2
        Me.AzimuthSpin.Tag = StringTable.GetString(2088606)
        Me.AzimuthSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(149), 0, 0, 0})
        '
        'AzimuthLabel
        '
        Me.AzimuthLabel.AutoSize = True
        Me.AzimuthLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(562), NumericConstants.GetValue(15))
        Me.AzimuthLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.AzimuthLabel.Name = StringTable.GetString(2106112)
        Me.AzimuthLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(65), NumericConstants.GetValue(26))
        Me.AzimuthLabel.TabIndex = NumericConstants.GetValue(1745)
        Me.AzimuthLabel.Text = StringTable.GetString(2102222)
        '
        'ScalePanel
        '
        Me.ScalePanel.Controls.Add(Me.SceneScrollBar)
        Me.ScalePanel.Controls.Add(Me.SceneSpin)
        Me.ScalePanel.Controls.Add(Me.ShadowLabel)
        Me.ScalePanel.Location = New System.Drawing.Point(NumericConstants.GetValue(1326), NumericConstants.GetValue(1326))
        Me.ScalePanel.Name = StringTable.GetString(2240395)
        Me.ScalePanel.Size = New System.Drawing.Size(NumericConstants.GetValue(69), NumericConstants.GetValue(107))
        Me.ScalePanel.TabIndex = 2
        '
        'SceneScrollBar
        '
        Me.SceneScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.SceneScrollBar.Maximum = NumericConstants.GetValue(735)
        Me.SceneScrollBar.Minimum = 1
        Me.SceneScrollBar.Name = StringTable.GetString(2238511)
        Me.SceneScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.SceneScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.SceneScrollBar.TabIndex = 1
        Me.SceneScrollBar.TabStop = True
        Me.SceneScrollBar.Value = NumericConstants.GetValue(149)
        '
        'SceneSpin
        '
        Me.SceneSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.SceneSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.SceneSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(735), 0, 0, 0})
        Me.SceneSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SceneSpin.Name = StringTable.GetString(2238764)
        Me.SceneSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.SceneSpin.TabIndex = 2
        Me.SceneSpin.Tag = StringTable.GetString(2088606)
        Me.SceneSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(149), 0, 0, 0})
        '
        'ShadowLabel
        '
        Me.ShadowLabel.AutoSize = True
        Me.ShadowLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(562), NumericConstants.GetValue(15))
        Me.ShadowLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ShadowLabel.Name = StringTable.GetString(2239125)
        Me.ShadowLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(65), NumericConstants.GetValue(26))
        Me.ShadowLabel.TabIndex = NumericConstants.GetValue(1744)
        Me.ShadowLabel.Text = StringTable.GetString(2102222)
        '
        'SceneScalePanel
        '
        Me.SceneScalePanel.Controls.Add(Me.SceneScaleScrollBar)
        Me.SceneScalePanel.Controls.Add(Me.SceneScaleSpin)
        Me.SceneScalePanel.Controls.Add(Me.ScaleLabel)
        Me.SceneScalePanel.Location = New System.Drawing.Point(NumericConstants.GetValue(1326), NumericConstants.GetValue(816))
        Me.SceneScalePanel.Name = StringTable.GetString(2233985)
        Me.SceneScalePanel.Size = New System.Drawing.Size(NumericConstants.GetValue(69), NumericConstants.GetValue(107))
        Me.SceneScalePanel.TabIndex = NumericConstants.GetValue(12)
        '
        'SceneScaleScrollBar
        '
        Me.SceneScaleScrollBar.Location = New System.Drawing.Point(NumericConstants.GetValue(12), 2)
        Me.SceneScaleScrollBar.Maximum = NumericConstants.GetValue(735)
        Me.SceneScaleScrollBar.Minimum = 1
        Me.SceneScaleScrollBar.Name = StringTable.GetString(2124915)
        Me.SceneScaleScrollBar.Size = New System.Drawing.Size(NumericConstants.GetValue(159), NumericConstants.GetValue(88))
        Me.SceneScaleScrollBar.SmallChange = NumericConstants.GetValue(15)
        Me.SceneScaleScrollBar.TabIndex = 1
        Me.SceneScaleScrollBar.TabStop = True
        Me.SceneScaleScrollBar.Value = NumericConstants.GetValue(149)
        '
        'SceneScaleSpin
        '
        Me.SceneScaleSpin.Location = New System.Drawing.Point(NumericConstants.GetValue(1290), NumericConstants.GetValue(12))
        Me.SceneScaleSpin.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(4))
        Me.SceneScaleSpin.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(735), 0, 0, 0})
        Me.SceneScaleSpin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SceneScaleSpin.Name = StringTable.GetString(2124899)
        Me.SceneScaleSpin.Size = New System.Drawing.Size(NumericConstants.GetValue(32), NumericConstants.GetValue(87))
        Me.SceneScaleSpin.TabIndex = 2
        Me.SceneScaleSpin.Tag = StringTable.GetString(2088606)
        Me.SceneScaleSpin.Value = New Decimal(New Integer() {NumericConstants.GetValue(149), 0, 0, 0})
        '
        'ScaleLabel
        '
        Me.ScaleLabel.AutoSize = True
        Me.ScaleLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(562), NumericConstants.GetValue(15))
        Me.ScaleLabel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ScaleLabel.Name = StringTable.GetString(2124878)
        Me.ScaleLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(65), NumericConstants.GetValue(26))
        Me.ScaleLabel.TabIndex = NumericConstants.GetValue(1743)
        Me.ScaleLabel.Text = StringTable.GetString(2102222)
        '
        'ScaleTab
        '
        Me.ScaleTab.Controls.Add(Me.ButtonPanel)
        Me.ScaleTab.Location = New System.Drawing.Point(NumericConstants.GetValue(7), NumericConstants.GetValue(88))
        Me.ScaleTab.Name = StringTable.GetString(2125349)
        Me.ScaleTab.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.ScaleTab.Size = New System.Drawing.Size(NumericConstants.GetValue(553), NumericConstants.GetValue(1880))
        Me.ScaleTab.TabIndex = NumericConstants.GetValue(12)
        Me.ScaleTab.Text = StringTable.GetString(2125402)
        Me.ScaleTab.UseVisualStyleBackColor = True
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.ResetButton)
        Me.ButtonPanel.Controls.Add(Me.DefaultButton)
        Me.ButtonPanel.Controls.Add(Me.ApplyButton)
        Me.ButtonPanel.Controls.Add(Me.ButtonHeading)
        Me.ButtonPanel.Dock = CType(NumericConstants.GetValue(15), System.Windows.Forms.DockStyle)
        Me.ButtonPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(15))
        Me.ButtonPanel.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ButtonPanel.Name = StringTable.GetString(2209347)
        Me.ButtonPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(636))
        Me.ButtonPanel.TabIndex = NumericConstants.GetValue(8)
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(NumericConstants.GetValue(24), NumericConstants.GetValue(817))
        Me.ResetButton.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.ResetButton.Name = StringTable.GetString(2209457)
        Me.ResetButton.Size = New System.Drawing.Size(NumericConstants.GetValue(299), NumericConstants.GetValue(19))
        Me.ResetButton.TabIndex = NumericConstants.GetValue(12)
        Me.ResetButton.Tag = StringTable.GetString(2197240)
        Me.ResetButton.Text = StringTable.GetString(2197200)
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'DefaultButton
        '
        Me.DefaultButton.Location = New System.Drawing.Point(NumericConstants.GetValue(24), NumericConstants.GetValue(214))
        Me.DefaultButton.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.DefaultButton.Name = StringTable.GetString(2197285)
        Me.DefaultButton.Size = New System.Drawing.Size(NumericConstants.GetValue(299), NumericConstants.GetValue(19))
        Me.DefaultButton.TabIndex = 2
        Me.DefaultButton.Tag = StringTable.GetString(2197240)
        Me.DefaultButton.Text = StringTable.GetString(2197397)
        Me.DefaultButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(NumericConstants.GetValue(24), NumericConstants.GetValue(30))
        Me.ApplyButton.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(15), NumericConstants.GetValue(4))
        Me.ApplyButton.Name = StringTable.GetString(2195524)
        Me.ApplyButton.Size = New System.Drawing.Size(NumericConstants.GetValue(299), NumericConstants.GetValue(19))
        Me.ApplyButton.TabIndex = 1
        Me.ApplyButton.Tag = StringTable.GetString(2197240)
        Me.ApplyButton.Text = StringTable.GetString(2195600)
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'ButtonHeading
        '
        Me.ButtonHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonHeading.LabelText = StringTable.GetString(2125402)
        Me.ButtonHeading.Location = New System.Drawing.Point(0, 0)
        Me.ButtonHeading.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(12), 2, NumericConstants.GetValue(12), 2)
        Me.ButtonHeading.Name = StringTable.GetString(2195648)
        Me.ButtonHeading.Size = New System.Drawing.Size(NumericConstants.GetValue(2032), NumericConstants.GetValue(41))
        Me.ButtonHeading.TabIndex = NumericConstants.GetValue(309)
        '
        'HeaderPanel
        '
        Me.HeaderPanel.AutoScroll = False
        Me.HeaderPanel.Controls.Add(Me.HelpButton)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.LabelText = StringTable.GetString(2248682)
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = StringTable.GetString(2248667)
        Me.HeaderPanel.Padding = New System.Windows.Forms.Padding(NumericConstants.GetValue(4))
        Me.HeaderPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(801), NumericConstants.GetValue(108))
        Me.HeaderPanel.TabIndex = 2
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType(NumericConstants.GetValue(25), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.BackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpButton.FlatAppearance.BorderSize = 0
        Me.HelpButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpButton.Image = Global.PASS_2025.My.Resources.Resources.ResourceImage077
        Me.HelpButton.Location = New System.Drawing.Point(NumericConstants.GetValue(2029), NumericConstants.GetValue(25))
        Me.HelpButton.Name = StringTable.GetString(2246749)
        Me.HelpButton.Size = New System.Drawing.Size(NumericConstants.GetValue(66), NumericConstants.GetValue(66))
        Me.HelpButton.TabIndex = NumericConstants.GetValue(12)
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'ButtonBarPanel
        '
        Me.ButtonBarPanel.Controls.Add(Me.OkButton)
        Me.ButtonBarPanel.Controls.Add(Me.ApplyCheckBox)
        Me.ButtonBarPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonBarPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(15), NumericConstants.GetValue(4466))
        Me.ButtonBarPanel.Name = StringTable.GetString(2246847)
        Me.ButtonBarPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(546), NumericConstants.GetValue(108))
        Me.ButtonBarPanel.TabIndex = 2
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType(NumericConstants.GetValue(25), System.Windows.Forms.AnchorStyles)
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkButton.Location = New System.Drawing.Point(NumericConstants.GetValue(2012), NumericConstants.GetValue(15))
        Me.OkButton.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.OkButton.Name = StringTable.GetString(2245063)
        Me.OkButton.Size = New System.Drawing.Size(NumericConstants.GetValue(149), NumericConstants.GetValue(19))
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = StringTable.GetString(2252444)
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'ApplyCheckBox
        '
        Me.ApplyCheckBox.AutoSize = True
        Me.ApplyCheckBox.Location = New System.Drawing.Point(0, NumericConstants.GetValue(48))
        Me.ApplyCheckBox.Margin = New System.Windows.Forms.Padding(NumericConstants.GetValue(15))
        Me.ApplyCheckBox.Name = StringTable.GetString(2226464)
        Me.ApplyCheckBox.Size = New System.Drawing.Size(NumericConstants.GetValue(220), NumericConstants.GetValue(65))
        Me.ApplyCheckBox.TabIndex = 1
        Me.ApplyCheckBox.Text = StringTable.GetString(2226435)
        Me.ApplyCheckBox.UseVisualStyleBackColor = True
        '
        'MetaDisplay3DFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(NumericConstants.GetValue(807), NumericConstants.GetValue(1180))
        Me.Controls.Add(Me.FormBackPanel)
        Me.Icon = CType(resources.GetObject(StringTable.GetString(2226559)), System.Drawing.Icon)
        Me.Name = StringTable.GetString(2225403)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringTable.GetString(2225388)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.LeftBorderPanel.ResumeLayout(False)
        Me.LeftScrollPanel.ResumeLayout(False)
        Me.RightBorderPanel.ResumeLayout(False)
        Me.RightScrollPanel.ResumeLayout(False)
        Me.ScrollContentPanel.ResumeLayout(False)
        Me.ChartHostPanel.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.LightingTab.ResumeLayout(False)
        Me.RotationPanel.ResumeLayout(False)
        Me.RotationPanel.PerformLayout()
        Me.ZoomPanel.ResumeLayout(False)
        Me.ZoomPanel.PerformLayout()
        CType(Me.ZoomSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TimerPanel.ResumeLayout(False)
        CType(Me.TimerIntervalSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShadingTab.ResumeLayout(False)
        Me.LabelsPanel.ResumeLayout(False)
        Me.LabelsPanel.PerformLayout()
        Me.LightPanel.ResumeLayout(False)
        Me.LightPanel.PerformLayout()
        CType(Me.RotationSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ViewerRotationPanel.ResumeLayout(False)
        Me.ViewerRotationPanel.PerformLayout()
        CType(Me.ElevationSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ViewerAnglePanel.ResumeLayout(False)
        Me.ViewerAnglePanel.PerformLayout()
        CType(Me.ViewerRotationSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AngleTab.ResumeLayout(False)
        Me.AngleTab.PerformLayout()
        Me.ViewTabPanel.ResumeLayout(False)
        Me.ViewTabPanel.PerformLayout()
        Me.AzimuthPanel.ResumeLayout(False)
        Me.AzimuthPanel.PerformLayout()
        CType(Me.AzimuthSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScalePanel.ResumeLayout(False)
        Me.ScalePanel.PerformLayout()
        CType(Me.SceneSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SceneScalePanel.ResumeLayout(False)
        Me.SceneScalePanel.PerformLayout()
        CType(Me.SceneScaleSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScaleTab.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ButtonBarPanel.ResumeLayout(False)
        Me.ButtonBarPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ButtonBarPanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents LeftBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents LeftScrollPanel As GALVITRO2.PanelNC
    Friend WithEvents ChartControl As Nevron.Chart.WinForm.NChartControl
    Friend WithEvents ShadingScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents LightScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents TimerScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents ViewerLimitScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents ViewerRotationEnabledCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ElevationEnabledCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents RotationEnabledCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents TiltEnabledCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents RotationModeCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents RotationStepScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents ZoomScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents StyleCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ViewerDirectionBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ElevationDirectionBox As GALVITRO2.ComboBoxNC
    Friend WithEvents RotationDirectionBox As GALVITRO2.ComboBoxNC
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ZoomLabel As GALVITRO2.LabelNC
    Friend WithEvents ZoomSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ElevationSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ViewerRotationSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents TimerIntervalSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents RotationSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ViewTabPanel As GALVITRO2.PanelNC
    Friend WithEvents AzimuthLabel As GALVITRO2.LabelNC
    Friend WithEvents ShadowLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents SceneScaleSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents SceneSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents LightLabel As GALVITRO2.LabelNC
    Friend WithEvents ShadeLabel As GALVITRO2.LabelNC
    Friend WithEvents LightHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents AzimuthSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents LabelsPanel As GALVITRO2.PanelNC
    Friend WithEvents DirectionLabel As GALVITRO2.LabelNC
    Friend WithEvents ViewLabel As GALVITRO2.LabelNC
    Friend WithEvents DepthLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthLabel As GALVITRO2.LabelNC
    Friend WithEvents SettingsHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents DefaultButton As GALVITRO2.ButtonNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents HeaderPanel As GALVITRO2.PanelLabelTop
    Friend WithEvents MainSplitContainer As GALVITRO2.SplitContainerNC
    Friend WithEvents RightBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents RightScrollPanel As GALVITRO2.PanelNC
    Friend WithEvents ElevationCaption As GALVITRO2.LabelNC
    Friend WithEvents ViewerCaption As GALVITRO2.LabelNC
    Friend WithEvents ViewerStepScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents ElevationStepScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents MainTabControl As GALVITRO2.TabControlNC
    Friend WithEvents LightingTab As System.Windows.Forms.TabPage
    Friend WithEvents ShadingTab As System.Windows.Forms.TabPage
    Friend WithEvents AngleTab As System.Windows.Forms.TabPage
    Friend WithEvents RotationPanel As GALVITRO2.PanelNC
    Friend WithEvents RotateAroundRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents RotationRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ViewerDirectionLabel As GALVITRO2.LabelNC
    Friend WithEvents ViewerLabel As GALVITRO2.LabelNC
    Friend WithEvents RotationHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents RotateLabel As GALVITRO2.LabelNC
    Friend WithEvents ShadowValueLabel As GALVITRO2.LabelNC
    Friend WithEvents ShadowTitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents SceneScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents SceneScaleScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents ScaleTab As System.Windows.Forms.TabPage
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents ButtonHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents ScrollContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ChartHostPanel As GALVITRO2.PanelNC
    Friend WithEvents TimerPanel As GALVITRO2.PanelNC
    Friend WithEvents ZoomPanel As GALVITRO2.PanelNC
    Friend WithEvents LightPanel As GALVITRO2.PanelNC
    Friend WithEvents ViewerRotationPanel As GALVITRO2.PanelNC
    Friend WithEvents ViewerAnglePanel As GALVITRO2.PanelNC
    Friend WithEvents AzimuthPanel As GALVITRO2.PanelNC
    Friend WithEvents ScalePanel As GALVITRO2.PanelNC
    Friend WithEvents SceneScalePanel As GALVITRO2.PanelNC
End Class
