<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumberFormatFrm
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
        Me.ToolTip = New GALVITRO2.ToolTipNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.PresetList = New GALVITRO2.ListBoxNC()
        Me.PresetLabel = New GALVITRO2.LabelNC()
        Me.AutoDecimalsCheck = New GALVITRO2.CheckBoxNC()
        Me.CategoryList = New GALVITRO2.ListBoxNC()
        Me.CategoryLabel = New GALVITRO2.LabelNC()
        Me.CurrencyRadio = New GALVITRO2.RadioButtonNC()
        Me.CodeRadio = New GALVITRO2.RadioButtonNC()
        Me.CategoryPanel = New GALVITRO2.PanelNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.CurrencyCombo = New GALVITRO2.ComboBoxNC()
        Me.CurrencyLabel = New GALVITRO2.LabelNC()
        Me.NegativeRadio = New GALVITRO2.RadioButtonNC()
        Me.PositiveRadio = New GALVITRO2.RadioButtonNC()
        Me.ThousandsCheck = New GALVITRO2.CheckBoxNC()
        Me.PreviewNumberLabel = New GALVITRO2.LabelNC()
        Me.PreviewDecimalLabel = New GALVITRO2.LabelNC()
        Me.PreviewCurrencyLabel = New GALVITRO2.LabelNC()
        Me.PreviewPercentLabel = New GALVITRO2.LabelNC()
        Me.PreviewScientificLabel = New GALVITRO2.LabelNC()
        Me.PreviewDateLabel = New GALVITRO2.LabelNC()
        Me.PreviewTimeLabel = New GALVITRO2.LabelNC()
        Me.NegativeRedCheck = New GALVITRO2.CheckBoxNC()
        Me.ParenthesesCheck = New GALVITRO2.CheckBoxNC()
        Me.SampleLabel = New GALVITRO2.LabelNC()
        Me.SamplePanel = New GALVITRO2.PanelNC()
        Me.SampleFramePanel = New GALVITRO2.PanelNC()
        Me.CustomNumFormatBox = New GALVITRO2.TextBoxNC()
        Me.CustomNumLabel = New GALVITRO2.LabelNC()
        Me.FormatLabel = New GALVITRO2.LabelNC()
        Me.DateFormatLabel = New GALVITRO2.LabelNC()
        Me.DateSampleLabel = New GALVITRO2.LabelNC()
        Me.TimeSampleLabel = New GALVITRO2.LabelNC()
        Me.CustomDateLabel = New GALVITRO2.LabelNC()
        Me.DatePanel = New GALVITRO2.PanelNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.TitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.SectionLine = New GALVITRO2.HeadingLine()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.FormatTabs = New GALVITRO2.TabControlNC()
        Me.NumberTab = New System.Windows.Forms.TabPage()
        Me.DateTab = New System.Windows.Forms.TabPage()
        Me.NumberPanel = New GALVITRO2.PanelNC()
        Me.DecimalPanel = New GALVITRO2.PanelNC()
        Me.CurrencyPanel = New GALVITRO2.PanelNC()
        Me.ScientificPanel = New GALVITRO2.PanelNC()
        Me.ScientificLabel = New GALVITRO2.LabelNC()
        Me.PercentPanel = New GALVITRO2.PanelNC()
        Me.TimePanel = New GALVITRO2.PanelNC()
        Me.DateFormatPanel = New GALVITRO2.PanelNC()
        Me.DateLine = New GALVITRO2.HeadingLine()
        Me.DateHeadingLabel = New GALVITRO2.LabelNC()
        Me.TimeHeadingLabel = New GALVITRO2.LabelNC()
        Me.PercentHeadingLabel = New GALVITRO2.LabelNC()
        Me.ScientificHeadingLabel = New GALVITRO2.LabelNC()
        Me.CurrencyHeadingLabel = New GALVITRO2.LabelNC()
        Me.NumberHeadingLabel = New GALVITRO2.LabelNC()
        Me.CategoryHeadingLabel = New GALVITRO2.LabelNC()
        Me.DecimalHeadingLabel = New GALVITRO2.LabelNC()
        Me.LongDatePanel = New GALVITRO2.PanelNC()
        Me.TimeFormatPanel = New GALVITRO2.PanelNC()
        Me.LongDateLabel = New GALVITRO2.LabelNC()
        Me.ShortDateLabel = New GALVITRO2.LabelNC()
        Me.ShortDatePanel = New GALVITRO2.PanelNC()
        Me.CustomDateFormatBox = New GALVITRO2.TextBoxNC()
        Me.CustomDateHintLabel = New GALVITRO2.LabelNC()
        Me.DateFormatList = New GALVITRO2.ListBoxNC()
        Me.DateListLabel = New GALVITRO2.LabelNC()
        Me.TimeFormatList = New GALVITRO2.ListBoxNC()
        Me.TimeUnderline = New GALVITRO2.HeadingUnderline()
        Me.TimeListPanel = New GALVITRO2.PanelNC()
        Me.TimeListLabel = New GALVITRO2.LabelNC()
        Me.TimeSamplePanel = New GALVITRO2.PanelNC()
        Me.Hour12Radio = New GALVITRO2.RadioButtonNC()
        Me.Hour24Radio = New GALVITRO2.RadioButtonNC()
        Me.DecimalsSpin = New GALVITRO2.SpinBoxNC()
        Me.DecimalsLabel = New GALVITRO2.LabelNC()
        Me.DecimalsHintLabel = New GALVITRO2.LabelNC()
        Me.NegativeLabel = New GALVITRO2.LabelNC()
        Me.NegativeHintLabel = New GALVITRO2.LabelNC()
        Me.ZeroAsDashCheck = New GALVITRO2.CheckBoxNC()
        Me.DateListView = New System.Windows.Forms.ListView()
        Me.TimeListView = New System.Windows.Forms.ListView()
        Me.CategoryPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.SamplePanel.SuspendLayout()
        Me.SampleFramePanel.SuspendLayout()
        Me.DatePanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.FormatTabs.SuspendLayout()
        Me.NumberTab.SuspendLayout()
        Me.DateTab.SuspendLayout()
        Me.NumberPanel.SuspendLayout()
        Me.DecimalPanel.SuspendLayout()
        Me.CurrencyPanel.SuspendLayout()
        Me.ScientificPanel.SuspendLayout()
        Me.PercentPanel.SuspendLayout()
        Me.TimePanel.SuspendLayout()
        Me.DateFormatPanel.SuspendLayout()
        Me.LongDatePanel.SuspendLayout()
        Me.TimeFormatPanel.SuspendLayout()
        Me.ShortDatePanel.SuspendLayout()
        Me.TimeListPanel.SuspendLayout()
        Me.TimeSamplePanel.SuspendLayout()
        CType(Me.DecimalsSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(532, 900)
        Me.BorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.Controls.Add(Me.PresetList)
        Me.ContentPanel.Controls.Add(Me.PresetLabel)
        Me.ContentPanel.Controls.Add(Me.CodeRadio)
        Me.ContentPanel.Controls.Add(Me.CategoryPanel)
        Me.ContentPanel.Controls.Add(Me.OptionsPanel)
        Me.ContentPanel.Controls.Add(Me.PreviewPanel)
        Me.ContentPanel.Controls.Add(Me.NegativeRadio)
        Me.ContentPanel.Controls.Add(Me.PositiveRadio)
        Me.ContentPanel.Controls.Add(Me.ThousandsCheck)
        Me.ContentPanel.Controls.Add(Me.NegativeRedCheck)
        Me.ContentPanel.Controls.Add(Me.ParenthesesCheck)
        Me.ContentPanel.Controls.Add(Me.SamplePanel)
        Me.ContentPanel.Controls.Add(Me.CustomNumFormatBox)
        Me.ContentPanel.Controls.Add(Me.CustomNumLabel)
        Me.ContentPanel.Controls.Add(Me.FormatLabel)
        Me.ContentPanel.Controls.Add(Me.CustomDateLabel)
        Me.ContentPanel.Controls.Add(Me.BrowseButton)
        Me.ContentPanel.Controls.Add(Me.TitleUnderline)
        Me.ContentPanel.Controls.Add(Me.SectionLine)
        Me.ContentPanel.Controls.Add(Me.FormatTabs)
        Me.ContentPanel.Controls.Add(Me.DecimalPanel)
        Me.ContentPanel.Controls.Add(Me.CurrencyPanel)
        Me.ContentPanel.Controls.Add(Me.ScientificPanel)
        Me.ContentPanel.Controls.Add(Me.PercentPanel)
        Me.ContentPanel.Controls.Add(Me.TimePanel)
        Me.ContentPanel.Controls.Add(Me.LongDatePanel)
        Me.ContentPanel.Controls.Add(Me.ShortDatePanel)
        Me.ContentPanel.Controls.Add(Me.CustomDateHintLabel)
        Me.ContentPanel.Controls.Add(Me.Hour12Radio)
        Me.ContentPanel.Controls.Add(Me.Hour24Radio)
        Me.ContentPanel.Controls.Add(Me.NegativeLabel)
        Me.ContentPanel.Controls.Add(Me.NegativeHintLabel)
        Me.ContentPanel.Controls.Add(Me.ZeroAsDashCheck)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(532, 900)
        Me.ContentPanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 70)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 0
        '
        'PresetList
        '
        Me.PresetList.Location = New System.Drawing.Point(126, 70)
        Me.PresetList.Name = "PresetList"
        Me.PresetList.Size = New System.Drawing.Size(150, 80)
        Me.PresetList.TabIndex = 1
        '
        'PresetLabel
        '
        Me.PresetLabel.Location = New System.Drawing.Point(10, 156)
        Me.PresetLabel.Name = "PresetLabel"
        Me.PresetLabel.Size = New System.Drawing.Size(110, 20)
        Me.PresetLabel.TabIndex = 2
        '
        'CodeRadio
        '
        Me.CodeRadio.Location = New System.Drawing.Point(126, 156)
        Me.CodeRadio.Name = "CodeRadio"
        Me.CodeRadio.Size = New System.Drawing.Size(150, 22)
        Me.CodeRadio.TabIndex = 3
        Me.CodeRadio.UseVisualStyleBackColor = True
        '
        'CategoryPanel
        '
        Me.CategoryPanel.Controls.Add(Me.CategoryList)
        Me.CategoryPanel.Controls.Add(Me.CategoryLabel)
        Me.CategoryPanel.Controls.Add(Me.CategoryHeadingLabel)
        Me.CategoryPanel.Location = New System.Drawing.Point(10, 184)
        Me.CategoryPanel.Name = "CategoryPanel"
        Me.CategoryPanel.Size = New System.Drawing.Size(170, 152)
        Me.CategoryPanel.TabIndex = 4
        '
        'CategoryList
        '
        Me.CategoryList.Location = New System.Drawing.Point(10, 10)
        Me.CategoryList.Name = "CategoryList"
        Me.CategoryList.Size = New System.Drawing.Size(150, 80)
        Me.CategoryList.TabIndex = 0
        '
        'CategoryLabel
        '
        Me.CategoryLabel.Location = New System.Drawing.Point(10, 96)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.Size = New System.Drawing.Size(110, 20)
        Me.CategoryLabel.TabIndex = 1
        '
        'CategoryHeadingLabel
        '
        Me.CategoryHeadingLabel.Location = New System.Drawing.Point(10, 122)
        Me.CategoryHeadingLabel.Name = "CategoryHeadingLabel"
        Me.CategoryHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.CategoryHeadingLabel.TabIndex = 2
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 342)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.OptionsPanel.TabIndex = 5
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.PreviewNumberLabel)
        Me.PreviewPanel.Controls.Add(Me.PreviewDecimalLabel)
        Me.PreviewPanel.Controls.Add(Me.PreviewPercentLabel)
        Me.PreviewPanel.Controls.Add(Me.PreviewDateLabel)
        Me.PreviewPanel.Controls.Add(Me.PreviewTimeLabel)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 378)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(130, 144)
        Me.PreviewPanel.TabIndex = 6
        '
        'PreviewNumberLabel
        '
        Me.PreviewNumberLabel.Location = New System.Drawing.Point(10, 10)
        Me.PreviewNumberLabel.Name = "PreviewNumberLabel"
        Me.PreviewNumberLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewNumberLabel.TabIndex = 0
        '
        'PreviewDecimalLabel
        '
        Me.PreviewDecimalLabel.Location = New System.Drawing.Point(10, 36)
        Me.PreviewDecimalLabel.Name = "PreviewDecimalLabel"
        Me.PreviewDecimalLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewDecimalLabel.TabIndex = 1
        '
        'PreviewPercentLabel
        '
        Me.PreviewPercentLabel.Location = New System.Drawing.Point(10, 62)
        Me.PreviewPercentLabel.Name = "PreviewPercentLabel"
        Me.PreviewPercentLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewPercentLabel.TabIndex = 2
        '
        'PreviewDateLabel
        '
        Me.PreviewDateLabel.Location = New System.Drawing.Point(10, 88)
        Me.PreviewDateLabel.Name = "PreviewDateLabel"
        Me.PreviewDateLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewDateLabel.TabIndex = 3
        '
        'PreviewTimeLabel
        '
        Me.PreviewTimeLabel.Location = New System.Drawing.Point(10, 114)
        Me.PreviewTimeLabel.Name = "PreviewTimeLabel"
        Me.PreviewTimeLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewTimeLabel.TabIndex = 4
        '
        'NegativeRadio
        '
        Me.NegativeRadio.Location = New System.Drawing.Point(126, 528)
        Me.NegativeRadio.Name = "NegativeRadio"
        Me.NegativeRadio.Size = New System.Drawing.Size(150, 22)
        Me.NegativeRadio.TabIndex = 7
        Me.NegativeRadio.UseVisualStyleBackColor = True
        '
        'PositiveRadio
        '
        Me.PositiveRadio.Location = New System.Drawing.Point(282, 528)
        Me.PositiveRadio.Name = "PositiveRadio"
        Me.PositiveRadio.Size = New System.Drawing.Size(150, 22)
        Me.PositiveRadio.TabIndex = 8
        Me.PositiveRadio.UseVisualStyleBackColor = True
        '
        'ThousandsCheck
        '
        Me.ThousandsCheck.Location = New System.Drawing.Point(10, 556)
        Me.ThousandsCheck.Name = "ThousandsCheck"
        Me.ThousandsCheck.Size = New System.Drawing.Size(150, 22)
        Me.ThousandsCheck.TabIndex = 9
        Me.ThousandsCheck.UseVisualStyleBackColor = True
        '
        'NegativeRedCheck
        '
        Me.NegativeRedCheck.Location = New System.Drawing.Point(166, 556)
        Me.NegativeRedCheck.Name = "NegativeRedCheck"
        Me.NegativeRedCheck.Size = New System.Drawing.Size(150, 22)
        Me.NegativeRedCheck.TabIndex = 10
        Me.NegativeRedCheck.UseVisualStyleBackColor = True
        '
        'ParenthesesCheck
        '
        Me.ParenthesesCheck.Location = New System.Drawing.Point(322, 556)
        Me.ParenthesesCheck.Name = "ParenthesesCheck"
        Me.ParenthesesCheck.Size = New System.Drawing.Size(150, 22)
        Me.ParenthesesCheck.TabIndex = 11
        Me.ParenthesesCheck.UseVisualStyleBackColor = True
        '
        'SamplePanel
        '
        Me.SamplePanel.Controls.Add(Me.SampleLabel)
        Me.SamplePanel.Controls.Add(Me.SampleFramePanel)
        Me.SamplePanel.Controls.Add(Me.DateSampleLabel)
        Me.SamplePanel.Controls.Add(Me.TimeSamplePanel)
        Me.SamplePanel.Location = New System.Drawing.Point(10, 584)
        Me.SamplePanel.Name = "SamplePanel"
        Me.SamplePanel.Size = New System.Drawing.Size(150, 154)
        Me.SamplePanel.TabIndex = 12
        '
        'SampleLabel
        '
        Me.SampleLabel.Location = New System.Drawing.Point(10, 10)
        Me.SampleLabel.Name = "SampleLabel"
        Me.SampleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SampleLabel.TabIndex = 0
        '
        'SampleFramePanel
        '
        Me.SampleFramePanel.Location = New System.Drawing.Point(10, 36)
        Me.SampleFramePanel.Name = "SampleFramePanel"
        Me.SampleFramePanel.Size = New System.Drawing.Size(60, 30)
        Me.SampleFramePanel.TabIndex = 1
        '
        'DateSampleLabel
        '
        Me.DateSampleLabel.Location = New System.Drawing.Point(10, 72)
        Me.DateSampleLabel.Name = "DateSampleLabel"
        Me.DateSampleLabel.Size = New System.Drawing.Size(110, 20)
        Me.DateSampleLabel.TabIndex = 2
        '
        'TimeSamplePanel
        '
        Me.TimeSamplePanel.Controls.Add(Me.TimeSampleLabel)
        Me.TimeSamplePanel.Location = New System.Drawing.Point(10, 98)
        Me.TimeSamplePanel.Name = "TimeSamplePanel"
        Me.TimeSamplePanel.Size = New System.Drawing.Size(130, 40)
        Me.TimeSamplePanel.TabIndex = 3
        '
        'TimeSampleLabel
        '
        Me.TimeSampleLabel.Location = New System.Drawing.Point(10, 10)
        Me.TimeSampleLabel.Name = "TimeSampleLabel"
        Me.TimeSampleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TimeSampleLabel.TabIndex = 0
        '
        'CustomNumFormatBox
        '
        Me.CustomNumFormatBox.Location = New System.Drawing.Point(10, 744)
        Me.CustomNumFormatBox.Name = "CustomNumFormatBox"
        Me.CustomNumFormatBox.Size = New System.Drawing.Size(150, 22)
        Me.CustomNumFormatBox.TabIndex = 13
        '
        'CustomNumLabel
        '
        Me.CustomNumLabel.Location = New System.Drawing.Point(10, 772)
        Me.CustomNumLabel.Name = "CustomNumLabel"
        Me.CustomNumLabel.Size = New System.Drawing.Size(110, 20)
        Me.CustomNumLabel.TabIndex = 14
        '
        'FormatLabel
        '
        Me.FormatLabel.Location = New System.Drawing.Point(10, 798)
        Me.FormatLabel.Name = "FormatLabel"
        Me.FormatLabel.Size = New System.Drawing.Size(110, 20)
        Me.FormatLabel.TabIndex = 15
        '
        'CustomDateLabel
        '
        Me.CustomDateLabel.Location = New System.Drawing.Point(10, 824)
        Me.CustomDateLabel.Name = "CustomDateLabel"
        Me.CustomDateLabel.Size = New System.Drawing.Size(110, 20)
        Me.CustomDateLabel.TabIndex = 16
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(126, 824)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(90, 26)
        Me.BrowseButton.TabIndex = 17
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'TitleUnderline
        '
        Me.TitleUnderline.Location = New System.Drawing.Point(10, 10)
        Me.TitleUnderline.Name = "TitleUnderline"
        Me.TitleUnderline.Size = New System.Drawing.Size(540, 24)
        Me.TitleUnderline.TabIndex = 18
        '
        'SectionLine
        '
        Me.SectionLine.Location = New System.Drawing.Point(10, 40)
        Me.SectionLine.Name = "SectionLine"
        Me.SectionLine.Size = New System.Drawing.Size(540, 24)
        Me.SectionLine.TabIndex = 19
        '
        'FormatTabs
        '
        Me.FormatTabs.Controls.Add(Me.NumberTab)
        Me.FormatTabs.Controls.Add(Me.DateTab)
        Me.FormatTabs.SelectedIndex = 0
        Me.FormatTabs.Location = New System.Drawing.Point(10, 856)
        Me.FormatTabs.Name = "FormatTabs"
        Me.FormatTabs.Size = New System.Drawing.Size(490, 358)
        Me.FormatTabs.TabIndex = 20
        '
        'NumberTab
        '
        Me.NumberTab.Controls.Add(Me.NumberPanel)
        Me.NumberTab.Controls.Add(Me.NumberHeadingLabel)
        Me.NumberTab.Name = "NumberTab"
        Me.NumberTab.TabIndex = 0
        Me.NumberTab.UseVisualStyleBackColor = True
        '
        'NumberPanel
        '
        Me.NumberPanel.Location = New System.Drawing.Point(10, 10)
        Me.NumberPanel.Name = "NumberPanel"
        Me.NumberPanel.Size = New System.Drawing.Size(60, 30)
        Me.NumberPanel.TabIndex = 0
        '
        'NumberHeadingLabel
        '
        Me.NumberHeadingLabel.Location = New System.Drawing.Point(10, 46)
        Me.NumberHeadingLabel.Name = "NumberHeadingLabel"
        Me.NumberHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.NumberHeadingLabel.TabIndex = 1
        '
        'DateTab
        '
        Me.DateTab.Controls.Add(Me.DatePanel)
        Me.DateTab.Name = "DateTab"
        Me.DateTab.TabIndex = 1
        Me.DateTab.UseVisualStyleBackColor = True
        '
        'DatePanel
        '
        Me.DatePanel.Controls.Add(Me.DateFormatPanel)
        Me.DatePanel.Controls.Add(Me.DateLine)
        Me.DatePanel.Controls.Add(Me.DateHeadingLabel)
        Me.DatePanel.Controls.Add(Me.DateListLabel)
        Me.DatePanel.Controls.Add(Me.DateListView)
        Me.DatePanel.Location = New System.Drawing.Point(10, 10)
        Me.DatePanel.Name = "DatePanel"
        Me.DatePanel.Size = New System.Drawing.Size(462, 302)
        Me.DatePanel.TabIndex = 0
        '
        'DateFormatPanel
        '
        Me.DateFormatPanel.Controls.Add(Me.DateFormatLabel)
        Me.DateFormatPanel.Controls.Add(Me.CustomDateFormatBox)
        Me.DateFormatPanel.Controls.Add(Me.DateFormatList)
        Me.DateFormatPanel.Location = New System.Drawing.Point(10, 40)
        Me.DateFormatPanel.Name = "DateFormatPanel"
        Me.DateFormatPanel.Size = New System.Drawing.Size(442, 100)
        Me.DateFormatPanel.TabIndex = 0
        '
        'DateFormatLabel
        '
        Me.DateFormatLabel.Location = New System.Drawing.Point(10, 10)
        Me.DateFormatLabel.Name = "DateFormatLabel"
        Me.DateFormatLabel.Size = New System.Drawing.Size(110, 20)
        Me.DateFormatLabel.TabIndex = 0
        '
        'CustomDateFormatBox
        '
        Me.CustomDateFormatBox.Location = New System.Drawing.Point(126, 10)
        Me.CustomDateFormatBox.Name = "CustomDateFormatBox"
        Me.CustomDateFormatBox.Size = New System.Drawing.Size(150, 22)
        Me.CustomDateFormatBox.TabIndex = 1
        '
        'DateFormatList
        '
        Me.DateFormatList.Location = New System.Drawing.Point(282, 10)
        Me.DateFormatList.Name = "DateFormatList"
        Me.DateFormatList.Size = New System.Drawing.Size(150, 80)
        Me.DateFormatList.TabIndex = 2
        '
        'DateLine
        '
        Me.DateLine.Location = New System.Drawing.Point(10, 10)
        Me.DateLine.Name = "DateLine"
        Me.DateLine.Size = New System.Drawing.Size(540, 24)
        Me.DateLine.TabIndex = 1
        '
        'DateHeadingLabel
        '
        Me.DateHeadingLabel.Location = New System.Drawing.Point(10, 146)
        Me.DateHeadingLabel.Name = "DateHeadingLabel"
        Me.DateHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.DateHeadingLabel.TabIndex = 2
        '
        'DateListLabel
        '
        Me.DateListLabel.Location = New System.Drawing.Point(10, 172)
        Me.DateListLabel.Name = "DateListLabel"
        Me.DateListLabel.Size = New System.Drawing.Size(110, 20)
        Me.DateListLabel.TabIndex = 3
        '
        'DateListView
        '
        Me.DateListView.Location = New System.Drawing.Point(126, 172)
        Me.DateListView.Name = "DateListView"
        Me.DateListView.Size = New System.Drawing.Size(250, 120)
        Me.DateListView.TabIndex = 4
        '
        'DecimalPanel
        '
        Me.DecimalPanel.Controls.Add(Me.AutoDecimalsCheck)
        Me.DecimalPanel.Controls.Add(Me.DecimalHeadingLabel)
        Me.DecimalPanel.Controls.Add(Me.DecimalsSpin)
        Me.DecimalPanel.Controls.Add(Me.DecimalsLabel)
        Me.DecimalPanel.Controls.Add(Me.DecimalsHintLabel)
        Me.DecimalPanel.Location = New System.Drawing.Point(10, 1220)
        Me.DecimalPanel.Name = "DecimalPanel"
        Me.DecimalPanel.Size = New System.Drawing.Size(206, 122)
        Me.DecimalPanel.TabIndex = 21
        '
        'AutoDecimalsCheck
        '
        Me.AutoDecimalsCheck.Location = New System.Drawing.Point(10, 10)
        Me.AutoDecimalsCheck.Name = "AutoDecimalsCheck"
        Me.AutoDecimalsCheck.Size = New System.Drawing.Size(150, 22)
        Me.AutoDecimalsCheck.TabIndex = 0
        Me.AutoDecimalsCheck.UseVisualStyleBackColor = True
        '
        'DecimalHeadingLabel
        '
        Me.DecimalHeadingLabel.Location = New System.Drawing.Point(10, 38)
        Me.DecimalHeadingLabel.Name = "DecimalHeadingLabel"
        Me.DecimalHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.DecimalHeadingLabel.TabIndex = 1
        '
        'DecimalsSpin
        '
        Me.DecimalsSpin.Location = New System.Drawing.Point(126, 64)
        Me.DecimalsSpin.Name = "DecimalsSpin"
        Me.DecimalsSpin.Size = New System.Drawing.Size(70, 22)
        Me.DecimalsSpin.TabIndex = 2
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.Location = New System.Drawing.Point(10, 64)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(110, 20)
        Me.DecimalsLabel.TabIndex = 3
        '
        'DecimalsHintLabel
        '
        Me.DecimalsHintLabel.Location = New System.Drawing.Point(10, 92)
        Me.DecimalsHintLabel.Name = "DecimalsHintLabel"
        Me.DecimalsHintLabel.Size = New System.Drawing.Size(110, 20)
        Me.DecimalsHintLabel.TabIndex = 4
        '
        'CurrencyPanel
        '
        Me.CurrencyPanel.Controls.Add(Me.CurrencyRadio)
        Me.CurrencyPanel.Controls.Add(Me.CurrencyCombo)
        Me.CurrencyPanel.Controls.Add(Me.CurrencyLabel)
        Me.CurrencyPanel.Controls.Add(Me.PreviewCurrencyLabel)
        Me.CurrencyPanel.Controls.Add(Me.CurrencyHeadingLabel)
        Me.CurrencyPanel.Location = New System.Drawing.Point(10, 1348)
        Me.CurrencyPanel.Name = "CurrencyPanel"
        Me.CurrencyPanel.Size = New System.Drawing.Size(442, 94)
        Me.CurrencyPanel.TabIndex = 22
        '
        'CurrencyRadio
        '
        Me.CurrencyRadio.Location = New System.Drawing.Point(126, 10)
        Me.CurrencyRadio.Name = "CurrencyRadio"
        Me.CurrencyRadio.Size = New System.Drawing.Size(150, 22)
        Me.CurrencyRadio.TabIndex = 0
        Me.CurrencyRadio.UseVisualStyleBackColor = True
        '
        'CurrencyCombo
        '
        Me.CurrencyCombo.FormattingEnabled = True
        Me.CurrencyCombo.Location = New System.Drawing.Point(282, 10)
        Me.CurrencyCombo.Name = "CurrencyCombo"
        Me.CurrencyCombo.Size = New System.Drawing.Size(150, 22)
        Me.CurrencyCombo.TabIndex = 1
        '
        'CurrencyLabel
        '
        Me.CurrencyLabel.Location = New System.Drawing.Point(10, 10)
        Me.CurrencyLabel.Name = "CurrencyLabel"
        Me.CurrencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.CurrencyLabel.TabIndex = 2
        '
        'PreviewCurrencyLabel
        '
        Me.PreviewCurrencyLabel.Location = New System.Drawing.Point(10, 38)
        Me.PreviewCurrencyLabel.Name = "PreviewCurrencyLabel"
        Me.PreviewCurrencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewCurrencyLabel.TabIndex = 3
        '
        'CurrencyHeadingLabel
        '
        Me.CurrencyHeadingLabel.Location = New System.Drawing.Point(10, 64)
        Me.CurrencyHeadingLabel.Name = "CurrencyHeadingLabel"
        Me.CurrencyHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.CurrencyHeadingLabel.TabIndex = 4
        '
        'ScientificPanel
        '
        Me.ScientificPanel.Controls.Add(Me.PreviewScientificLabel)
        Me.ScientificPanel.Controls.Add(Me.ScientificLabel)
        Me.ScientificPanel.Controls.Add(Me.ScientificHeadingLabel)
        Me.ScientificPanel.Location = New System.Drawing.Point(10, 1448)
        Me.ScientificPanel.Name = "ScientificPanel"
        Me.ScientificPanel.Size = New System.Drawing.Size(130, 92)
        Me.ScientificPanel.TabIndex = 23
        '
        'PreviewScientificLabel
        '
        Me.PreviewScientificLabel.Location = New System.Drawing.Point(10, 10)
        Me.PreviewScientificLabel.Name = "PreviewScientificLabel"
        Me.PreviewScientificLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewScientificLabel.TabIndex = 0
        '
        'ScientificLabel
        '
        Me.ScientificLabel.Location = New System.Drawing.Point(10, 36)
        Me.ScientificLabel.Name = "ScientificLabel"
        Me.ScientificLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScientificLabel.TabIndex = 1
        '
        'ScientificHeadingLabel
        '
        Me.ScientificHeadingLabel.Location = New System.Drawing.Point(10, 62)
        Me.ScientificHeadingLabel.Name = "ScientificHeadingLabel"
        Me.ScientificHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScientificHeadingLabel.TabIndex = 2
        '
        'PercentPanel
        '
        Me.PercentPanel.Controls.Add(Me.PercentHeadingLabel)
        Me.PercentPanel.Location = New System.Drawing.Point(10, 1546)
        Me.PercentPanel.Name = "PercentPanel"
        Me.PercentPanel.Size = New System.Drawing.Size(130, 40)
        Me.PercentPanel.TabIndex = 24
        '
        'PercentHeadingLabel
        '
        Me.PercentHeadingLabel.Location = New System.Drawing.Point(10, 10)
        Me.PercentHeadingLabel.Name = "PercentHeadingLabel"
        Me.PercentHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.PercentHeadingLabel.TabIndex = 0
        '
        'TimePanel
        '
        Me.TimePanel.Controls.Add(Me.TimeHeadingLabel)
        Me.TimePanel.Controls.Add(Me.TimeFormatPanel)
        Me.TimePanel.Controls.Add(Me.TimeUnderline)
        Me.TimePanel.Controls.Add(Me.TimeListPanel)
        Me.TimePanel.Location = New System.Drawing.Point(10, 1592)
        Me.TimePanel.Name = "TimePanel"
        Me.TimePanel.Size = New System.Drawing.Size(406, 328)
        Me.TimePanel.TabIndex = 25
        '
        'TimeHeadingLabel
        '
        Me.TimeHeadingLabel.Location = New System.Drawing.Point(10, 40)
        Me.TimeHeadingLabel.Name = "TimeHeadingLabel"
        Me.TimeHeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.TimeHeadingLabel.TabIndex = 0
        '
        'TimeFormatPanel
        '
        Me.TimeFormatPanel.Controls.Add(Me.TimeFormatList)
        Me.TimeFormatPanel.Location = New System.Drawing.Point(10, 66)
        Me.TimeFormatPanel.Name = "TimeFormatPanel"
        Me.TimeFormatPanel.Size = New System.Drawing.Size(170, 100)
        Me.TimeFormatPanel.TabIndex = 1
        '
        'TimeFormatList
        '
        Me.TimeFormatList.Location = New System.Drawing.Point(10, 10)
        Me.TimeFormatList.Name = "TimeFormatList"
        Me.TimeFormatList.Size = New System.Drawing.Size(150, 80)
        Me.TimeFormatList.TabIndex = 0
        '
        'TimeUnderline
        '
        Me.TimeUnderline.Location = New System.Drawing.Point(10, 10)
        Me.TimeUnderline.Name = "TimeUnderline"
        Me.TimeUnderline.Size = New System.Drawing.Size(540, 24)
        Me.TimeUnderline.TabIndex = 2
        '
        'TimeListPanel
        '
        Me.TimeListPanel.Controls.Add(Me.TimeListLabel)
        Me.TimeListPanel.Controls.Add(Me.TimeListView)
        Me.TimeListPanel.Location = New System.Drawing.Point(10, 172)
        Me.TimeListPanel.Name = "TimeListPanel"
        Me.TimeListPanel.Size = New System.Drawing.Size(386, 140)
        Me.TimeListPanel.TabIndex = 3
        '
        'TimeListLabel
        '
        Me.TimeListLabel.Location = New System.Drawing.Point(10, 10)
        Me.TimeListLabel.Name = "TimeListLabel"
        Me.TimeListLabel.Size = New System.Drawing.Size(110, 20)
        Me.TimeListLabel.TabIndex = 0
        '
        'TimeListView
        '
        Me.TimeListView.Location = New System.Drawing.Point(126, 10)
        Me.TimeListView.Name = "TimeListView"
        Me.TimeListView.Size = New System.Drawing.Size(250, 120)
        Me.TimeListView.TabIndex = 1
        '
        'LongDatePanel
        '
        Me.LongDatePanel.Controls.Add(Me.LongDateLabel)
        Me.LongDatePanel.Location = New System.Drawing.Point(10, 1926)
        Me.LongDatePanel.Name = "LongDatePanel"
        Me.LongDatePanel.Size = New System.Drawing.Size(130, 40)
        Me.LongDatePanel.TabIndex = 26
        '
        'LongDateLabel
        '
        Me.LongDateLabel.Location = New System.Drawing.Point(10, 10)
        Me.LongDateLabel.Name = "LongDateLabel"
        Me.LongDateLabel.Size = New System.Drawing.Size(110, 20)
        Me.LongDateLabel.TabIndex = 0
        '
        'ShortDatePanel
        '
        Me.ShortDatePanel.Controls.Add(Me.ShortDateLabel)
        Me.ShortDatePanel.Location = New System.Drawing.Point(10, 1972)
        Me.ShortDatePanel.Name = "ShortDatePanel"
        Me.ShortDatePanel.Size = New System.Drawing.Size(130, 40)
        Me.ShortDatePanel.TabIndex = 27
        '
        'ShortDateLabel
        '
        Me.ShortDateLabel.Location = New System.Drawing.Point(10, 10)
        Me.ShortDateLabel.Name = "ShortDateLabel"
        Me.ShortDateLabel.Size = New System.Drawing.Size(110, 20)
        Me.ShortDateLabel.TabIndex = 0
        '
        'CustomDateHintLabel
        '
        Me.CustomDateHintLabel.Location = New System.Drawing.Point(10, 2018)
        Me.CustomDateHintLabel.Name = "CustomDateHintLabel"
        Me.CustomDateHintLabel.Size = New System.Drawing.Size(110, 20)
        Me.CustomDateHintLabel.TabIndex = 28
        '
        'Hour12Radio
        '
        Me.Hour12Radio.Location = New System.Drawing.Point(126, 2018)
        Me.Hour12Radio.Name = "Hour12Radio"
        Me.Hour12Radio.Size = New System.Drawing.Size(150, 22)
        Me.Hour12Radio.TabIndex = 29
        Me.Hour12Radio.UseVisualStyleBackColor = True
        '
        'Hour24Radio
        '
        Me.Hour24Radio.Location = New System.Drawing.Point(282, 2018)
        Me.Hour24Radio.Name = "Hour24Radio"
        Me.Hour24Radio.Size = New System.Drawing.Size(150, 22)
        Me.Hour24Radio.TabIndex = 30
        Me.Hour24Radio.UseVisualStyleBackColor = True
        '
        'NegativeLabel
        '
        Me.NegativeLabel.Location = New System.Drawing.Point(10, 528)
        Me.NegativeLabel.Name = "NegativeLabel"
        Me.NegativeLabel.Size = New System.Drawing.Size(110, 20)
        Me.NegativeLabel.TabIndex = 31
        '
        'NegativeHintLabel
        '
        Me.NegativeHintLabel.Location = New System.Drawing.Point(10, 2046)
        Me.NegativeHintLabel.Name = "NegativeHintLabel"
        Me.NegativeHintLabel.Size = New System.Drawing.Size(110, 20)
        Me.NegativeHintLabel.TabIndex = 32
        '
        'ZeroAsDashCheck
        '
        Me.ZeroAsDashCheck.Location = New System.Drawing.Point(126, 2046)
        Me.ZeroAsDashCheck.Name = "ZeroAsDashCheck"
        Me.ZeroAsDashCheck.Size = New System.Drawing.Size(150, 22)
        Me.ZeroAsDashCheck.TabIndex = 33
        Me.ZeroAsDashCheck.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(422, 864)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 1
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'NumberFormatFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(532, 900)
        Me.Controls.Add(Me.BorderPanel)
        Me.Controls.Add(Me.ApplyButton)
        Me.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NumberFormatFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.DecimalsSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TimeSamplePanel.ResumeLayout(False)
        Me.TimeListPanel.ResumeLayout(False)
        Me.ShortDatePanel.ResumeLayout(False)
        Me.TimeFormatPanel.ResumeLayout(False)
        Me.LongDatePanel.ResumeLayout(False)
        Me.DateFormatPanel.ResumeLayout(False)
        Me.TimePanel.ResumeLayout(False)
        Me.PercentPanel.ResumeLayout(False)
        Me.ScientificPanel.ResumeLayout(False)
        Me.CurrencyPanel.ResumeLayout(False)
        Me.DecimalPanel.ResumeLayout(False)
        Me.NumberPanel.ResumeLayout(False)
        Me.DateTab.ResumeLayout(False)
        Me.NumberTab.ResumeLayout(False)
        Me.FormatTabs.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.DatePanel.ResumeLayout(False)
        Me.SampleFramePanel.ResumeLayout(False)
        Me.SamplePanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.CategoryPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents ToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents PresetList As GALVITRO2.ListBoxNC
    Friend WithEvents PresetLabel As GALVITRO2.LabelNC
    Friend WithEvents AutoDecimalsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents CategoryList As GALVITRO2.ListBoxNC
    Friend WithEvents CategoryLabel As GALVITRO2.LabelNC
    Friend WithEvents CurrencyRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents CodeRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents CategoryPanel As GALVITRO2.PanelNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents CurrencyCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents CurrencyLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents PositiveRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ThousandsCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents PreviewNumberLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewDecimalLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewCurrencyLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewPercentLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewScientificLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewDateLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewTimeLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeRedCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ParenthesesCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents SampleLabel As GALVITRO2.LabelNC
    Friend WithEvents SamplePanel As GALVITRO2.PanelNC
    Friend WithEvents SampleFramePanel As GALVITRO2.PanelNC
    Friend WithEvents CustomNumFormatBox As GALVITRO2.TextBoxNC
    Friend WithEvents CustomNumLabel As GALVITRO2.LabelNC
    Friend WithEvents FormatLabel As GALVITRO2.LabelNC
    Friend WithEvents DateFormatLabel As GALVITRO2.LabelNC
    Friend WithEvents DateSampleLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeSampleLabel As GALVITRO2.LabelNC
    Friend WithEvents CustomDateLabel As GALVITRO2.LabelNC
    Friend WithEvents DatePanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionLine As GALVITRO2.HeadingLine
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FormatTabs As GALVITRO2.TabControlNC
    Friend WithEvents NumberTab As System.Windows.Forms.TabPage
    Friend WithEvents DateTab As System.Windows.Forms.TabPage
    Friend WithEvents NumberPanel As GALVITRO2.PanelNC
    Friend WithEvents DecimalPanel As GALVITRO2.PanelNC
    Friend WithEvents CurrencyPanel As GALVITRO2.PanelNC
    Friend WithEvents ScientificPanel As GALVITRO2.PanelNC
    Friend WithEvents ScientificLabel As GALVITRO2.LabelNC
    Friend WithEvents PercentPanel As GALVITRO2.PanelNC
    Friend WithEvents TimePanel As GALVITRO2.PanelNC
    Friend WithEvents DateFormatPanel As GALVITRO2.PanelNC
    Friend WithEvents DateLine As GALVITRO2.HeadingLine
    Friend WithEvents DateHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents PercentHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents ScientificHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents CurrencyHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents NumberHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents CategoryHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents DecimalHeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents LongDatePanel As GALVITRO2.PanelNC
    Friend WithEvents TimeFormatPanel As GALVITRO2.PanelNC
    Friend WithEvents LongDateLabel As GALVITRO2.LabelNC
    Friend WithEvents ShortDateLabel As GALVITRO2.LabelNC
    Friend WithEvents ShortDatePanel As GALVITRO2.PanelNC
    Friend WithEvents CustomDateFormatBox As GALVITRO2.TextBoxNC
    Friend WithEvents CustomDateHintLabel As GALVITRO2.LabelNC
    Friend WithEvents DateFormatList As GALVITRO2.ListBoxNC
    Friend WithEvents DateListLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeFormatList As GALVITRO2.ListBoxNC
    Friend WithEvents TimeUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents TimeListPanel As GALVITRO2.PanelNC
    Friend WithEvents TimeListLabel As GALVITRO2.LabelNC
    Friend WithEvents TimeSamplePanel As GALVITRO2.PanelNC
    Friend WithEvents Hour12Radio As GALVITRO2.RadioButtonNC
    Friend WithEvents Hour24Radio As GALVITRO2.RadioButtonNC
    Friend WithEvents DecimalsSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents DecimalsLabel As GALVITRO2.LabelNC
    Friend WithEvents DecimalsHintLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeLabel As GALVITRO2.LabelNC
    Friend WithEvents NegativeHintLabel As GALVITRO2.LabelNC
    Friend WithEvents ZeroAsDashCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents DateListView As System.Windows.Forms.ListView
    Friend WithEvents TimeListView As System.Windows.Forms.ListView
End Class
