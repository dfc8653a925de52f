<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ParameterEntryPopupFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.BackPanel = New GALVITRO2.PanelNC()
        Me.CurvedPanel = New GALVITRO2.PanelCurvedNC()
        Me.FramePanel = New GALVITRO2.PanelNC()
        Me.SplitContainer = New GALVITRO2.SplitContainerNC()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.ListPanel = New GALVITRO2.PanelNC()
        Me.OptionList = New System.Windows.Forms.CheckedListBox()
        Me.MiddlePanel = New GALVITRO2.PanelNC()
        Me.CheckAllButton = New GALVITRO2.ButtonNC()
        Me.ClearAllButton = New GALVITRO2.ButtonNC()
        Me.ItemPanel = New GALVITRO2.PanelNC()
        Me.ItemLabel = New GALVITRO2.LabelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.InnerPanel = New GALVITRO2.PanelNC()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.MinValueBox = New GALVITRO2.TextBoxNC()
        Me.MaxValueBox = New GALVITRO2.TextBoxNC()
        Me.StepBox = New GALVITRO2.TextBoxNC()
        Me.ValueCaptionLabel = New GALVITRO2.LabelNC()
        Me.ValueBox = New GALVITRO2.TextBoxNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.UnitLabel = New GALVITRO2.LabelNC()
        Me.SplitPanel = New GALVITRO2.PanelNC()
        Me.InputSpreadsheetButton = New GALVITRO2.ButtonNC()
        Me.ColumnSelectorButton = New GALVITRO2.ButtonNC()
        Me.InputButton = New GALVITRO2.ButtonOrange()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.InfoLabel = New GALVITRO2.LabelNC()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.NoteLabel = New GALVITRO2.LabelNC()
        Me.HelpLabel = New GALVITRO2.LabelNC()
        Me.SummaryLabel = New GALVITRO2.LabelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.UnitsLabel = New GALVITRO2.LabelNC()
        Me.LowerPanel = New GALVITRO2.PanelNC()
        Me.PromptLabel = New GALVITRO2.LabelNC()
        Me.EditBox = New GALVITRO2.TextBoxNC()
        Me.SelectButton = New GALVITRO2.ButtonNC()
        Me.ExtraButton = New GALVITRO2.ButtonNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.ButtonsPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.GroupPanel = New GALVITRO2.PanelNC()
        Me.RadioNone = New GALVITRO2.RadioButtonNC()
        Me.RadioSingleValue = New GALVITRO2.RadioButtonNC()
        Me.RadioQuickList = New GALVITRO2.RadioButtonNC()
        Me.RadioMultiValue = New GALVITRO2.RadioButtonNC()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.HeaderLabel = New GALVITRO2.LabelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.HelpButton = New GALVITRO2.ButtonOrange()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BorderPanel.SuspendLayout()
        Me.BackPanel.SuspendLayout()
        Me.CurvedPanel.SuspendLayout()
        Me.FramePanel.SuspendLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.MiddlePanel.SuspendLayout()
        Me.ItemPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.InnerPanel.SuspendLayout()
        Me.SplitPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.LowerPanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.ButtonsPanel.SuspendLayout()
        Me.GroupPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.BackPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(400, 520)
        Me.BorderPanel.TabIndex = 0
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.CurvedPanel)
        Me.BackPanel.BackColor = System.Drawing.Color.White
        Me.BackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackPanel.Location = New System.Drawing.Point(1, 1)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(398, 518)
        Me.BackPanel.TabIndex = 0
        '
        'CurvedPanel
        '
        Me.CurvedPanel.Controls.Add(Me.FramePanel)
        Me.CurvedPanel.BackColor = System.Drawing.Color.White
        Me.CurvedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurvedPanel.Location = New System.Drawing.Point(0, 0)
        Me.CurvedPanel.Name = "CurvedPanel"
        Me.CurvedPanel.Padding = New System.Windows.Forms.Padding(6)
        Me.CurvedPanel.Size = New System.Drawing.Size(398, 518)
        Me.CurvedPanel.TabIndex = 0
        '
        'FramePanel
        '
        Me.FramePanel.Controls.Add(Me.SplitContainer)
        Me.FramePanel.Controls.Add(Me.FooterPanel)
        Me.FramePanel.Controls.Add(Me.BottomPanel)
        Me.FramePanel.Controls.Add(Me.GroupPanel)
        Me.FramePanel.Controls.Add(Me.TopPanel)
        Me.FramePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FramePanel.Location = New System.Drawing.Point(6, 6)
        Me.FramePanel.Name = "FramePanel"
        Me.FramePanel.Size = New System.Drawing.Size(386, 506)
        Me.FramePanel.TabIndex = 0
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.Location = New System.Drawing.Point(0, 84)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Panel1.Controls.Add(Me.LeftPanel)
        Me.SplitContainer.Panel2.Controls.Add(Me.RightPanel)
        Me.SplitContainer.Size = New System.Drawing.Size(386, 246)
        Me.SplitContainer.SplitterDistance = 200
        Me.SplitContainer.SplitterWidth = 5
        Me.SplitContainer.TabIndex = 0
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.ListPanel)
        Me.LeftPanel.Controls.Add(Me.MiddlePanel)
        Me.LeftPanel.Controls.Add(Me.ItemPanel)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(200, 246)
        Me.LeftPanel.TabIndex = 0
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.OptionList)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListPanel.Location = New System.Drawing.Point(0, 20)
        Me.ListPanel.Name = "ListPanel"
        Me.ListPanel.Size = New System.Drawing.Size(200, 196)
        Me.ListPanel.TabIndex = 0
        '
        'OptionList
        '
        Me.OptionList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionList.IntegralHeight = False
        Me.OptionList.Location = New System.Drawing.Point(0, 0)
        Me.OptionList.Name = "OptionList"
        Me.OptionList.Size = New System.Drawing.Size(200, 196)
        Me.OptionList.TabIndex = 0
        '
        'MiddlePanel
        '
        Me.MiddlePanel.Controls.Add(Me.CheckAllButton)
        Me.MiddlePanel.Controls.Add(Me.ClearAllButton)
        Me.MiddlePanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MiddlePanel.Location = New System.Drawing.Point(0, 216)
        Me.MiddlePanel.Name = "MiddlePanel"
        Me.MiddlePanel.Size = New System.Drawing.Size(200, 30)
        Me.MiddlePanel.TabIndex = 1
        '
        'CheckAllButton
        '
        Me.CheckAllButton.Location = New System.Drawing.Point(0, 3)
        Me.CheckAllButton.Name = "CheckAllButton"
        Me.CheckAllButton.Size = New System.Drawing.Size(80, 24)
        Me.CheckAllButton.TabIndex = 0
        Me.CheckAllButton.UseVisualStyleBackColor = True
        '
        'ClearAllButton
        '
        Me.ClearAllButton.Location = New System.Drawing.Point(86, 3)
        Me.ClearAllButton.Name = "ClearAllButton"
        Me.ClearAllButton.Size = New System.Drawing.Size(80, 24)
        Me.ClearAllButton.TabIndex = 1
        Me.ClearAllButton.UseVisualStyleBackColor = True
        '
        'ItemPanel
        '
        Me.ItemPanel.Controls.Add(Me.ItemLabel)
        Me.ItemPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ItemPanel.Location = New System.Drawing.Point(0, 0)
        Me.ItemPanel.Name = "ItemPanel"
        Me.ItemPanel.Size = New System.Drawing.Size(200, 20)
        Me.ItemPanel.TabIndex = 2
        '
        'ItemLabel
        '
        Me.ItemLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemLabel.Location = New System.Drawing.Point(0, 2)
        Me.ItemLabel.Name = "ItemLabel"
        Me.ItemLabel.Size = New System.Drawing.Size(196, 16)
        Me.ItemLabel.TabIndex = 0
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.InnerPanel)
        Me.RightPanel.Controls.Add(Me.SplitPanel)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(181, 246)
        Me.RightPanel.TabIndex = 0
        '
        'InnerPanel
        '
        Me.InnerPanel.Controls.Add(Me.CaptionLabel)
        Me.InnerPanel.Controls.Add(Me.MinValueBox)
        Me.InnerPanel.Controls.Add(Me.MaxValueBox)
        Me.InnerPanel.Controls.Add(Me.StepBox)
        Me.InnerPanel.Controls.Add(Me.ValueCaptionLabel)
        Me.InnerPanel.Controls.Add(Me.ValueBox)
        Me.InnerPanel.Controls.Add(Me.ApplyButton)
        Me.InnerPanel.Controls.Add(Me.ValueLabel)
        Me.InnerPanel.Controls.Add(Me.UnitLabel)
        Me.InnerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InnerPanel.Location = New System.Drawing.Point(0, 0)
        Me.InnerPanel.Name = "InnerPanel"
        Me.InnerPanel.Size = New System.Drawing.Size(181, 160)
        Me.InnerPanel.TabIndex = 0
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Location = New System.Drawing.Point(4, 2)
        Me.CaptionLabel.Name = "CaptionLabel"
        Me.CaptionLabel.Size = New System.Drawing.Size(170, 16)
        Me.CaptionLabel.TabIndex = 0
        '
        'MinValueBox
        '
        Me.MinValueBox.Location = New System.Drawing.Point(4, 22)
        Me.MinValueBox.Name = "MinValueBox"
        Me.MinValueBox.Size = New System.Drawing.Size(80, 20)
        Me.MinValueBox.TabIndex = 1
        '
        'MaxValueBox
        '
        Me.MaxValueBox.Location = New System.Drawing.Point(90, 22)
        Me.MaxValueBox.Name = "MaxValueBox"
        Me.MaxValueBox.Size = New System.Drawing.Size(80, 20)
        Me.MaxValueBox.TabIndex = 2
        '
        'StepBox
        '
        Me.StepBox.Location = New System.Drawing.Point(4, 46)
        Me.StepBox.Name = "StepBox"
        Me.StepBox.Size = New System.Drawing.Size(80, 20)
        Me.StepBox.TabIndex = 3
        '
        'ValueCaptionLabel
        '
        Me.ValueCaptionLabel.Location = New System.Drawing.Point(4, 72)
        Me.ValueCaptionLabel.Name = "ValueCaptionLabel"
        Me.ValueCaptionLabel.Size = New System.Drawing.Size(170, 16)
        Me.ValueCaptionLabel.TabIndex = 4
        '
        'ValueBox
        '
        Me.ValueBox.Location = New System.Drawing.Point(4, 90)
        Me.ValueBox.Name = "ValueBox"
        Me.ValueBox.Size = New System.Drawing.Size(110, 20)
        Me.ValueBox.TabIndex = 5
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(118, 88)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(56, 24)
        Me.ApplyButton.TabIndex = 6
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(4, 116)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(80, 16)
        Me.ValueLabel.TabIndex = 7
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(90, 116)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(80, 16)
        Me.UnitLabel.TabIndex = 8
        '
        'SplitPanel
        '
        Me.SplitPanel.Controls.Add(Me.InputSpreadsheetButton)
        Me.SplitPanel.Controls.Add(Me.ColumnSelectorButton)
        Me.SplitPanel.Controls.Add(Me.InputButton)
        Me.SplitPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitPanel.Location = New System.Drawing.Point(0, 160)
        Me.SplitPanel.Name = "SplitPanel"
        Me.SplitPanel.Size = New System.Drawing.Size(181, 86)
        Me.SplitPanel.TabIndex = 1
        '
        'InputSpreadsheetButton
        '
        Me.InputSpreadsheetButton.Location = New System.Drawing.Point(4, 2)
        Me.InputSpreadsheetButton.Name = "InputSpreadsheetButton"
        Me.InputSpreadsheetButton.Size = New System.Drawing.Size(170, 24)
        Me.InputSpreadsheetButton.TabIndex = 0
        Me.InputSpreadsheetButton.UseVisualStyleBackColor = True
        '
        'ColumnSelectorButton
        '
        Me.ColumnSelectorButton.Location = New System.Drawing.Point(4, 30)
        Me.ColumnSelectorButton.Name = "ColumnSelectorButton"
        Me.ColumnSelectorButton.Size = New System.Drawing.Size(170, 24)
        Me.ColumnSelectorButton.TabIndex = 1
        Me.ColumnSelectorButton.UseVisualStyleBackColor = True
        '
        'InputButton
        '
        Me.InputButton.Location = New System.Drawing.Point(4, 58)
        Me.InputButton.Name = "InputButton"
        Me.InputButton.Size = New System.Drawing.Size(170, 24)
        Me.InputButton.TabIndex = 2
        Me.InputButton.UseVisualStyleBackColor = True
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.ContentPanel)
        Me.FooterPanel.Controls.Add(Me.SidePanel)
        Me.FooterPanel.Controls.Add(Me.LowerPanel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(0, 330)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(386, 140)
        Me.FooterPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.InfoLabel)
        Me.ContentPanel.Controls.Add(Me.HintLabel)
        Me.ContentPanel.Controls.Add(Me.NoteLabel)
        Me.ContentPanel.Controls.Add(Me.HelpLabel)
        Me.ContentPanel.Controls.Add(Me.SummaryLabel)
        Me.ContentPanel.Controls.Add(Me.DescriptionLabel)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(0, 30)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(286, 110)
        Me.ContentPanel.TabIndex = 0
        '
        'InfoLabel
        '
        Me.InfoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLabel.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(280, 16)
        Me.InfoLabel.TabIndex = 0
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.Location = New System.Drawing.Point(0, 18)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(280, 16)
        Me.HintLabel.TabIndex = 1
        '
        'NoteLabel
        '
        Me.NoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteLabel.Location = New System.Drawing.Point(0, 36)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(280, 16)
        Me.NoteLabel.TabIndex = 2
        '
        'HelpLabel
        '
        Me.HelpLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpLabel.Location = New System.Drawing.Point(0, 54)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(280, 16)
        Me.HelpLabel.TabIndex = 3
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SummaryLabel.Location = New System.Drawing.Point(0, 72)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(280, 16)
        Me.SummaryLabel.TabIndex = 4
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionLabel.Location = New System.Drawing.Point(0, 90)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(280, 16)
        Me.DescriptionLabel.TabIndex = 5
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.UnitsLabel)
        Me.SidePanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.SidePanel.Location = New System.Drawing.Point(286, 30)
        Me.SidePanel.Name = "SidePanel"
        Me.SidePanel.Size = New System.Drawing.Size(100, 110)
        Me.SidePanel.TabIndex = 1
        '
        'UnitsLabel
        '
        Me.UnitsLabel.Location = New System.Drawing.Point(4, 0)
        Me.UnitsLabel.Name = "UnitsLabel"
        Me.UnitsLabel.Size = New System.Drawing.Size(96, 16)
        Me.UnitsLabel.TabIndex = 0
        '
        'LowerPanel
        '
        Me.LowerPanel.Controls.Add(Me.PromptLabel)
        Me.LowerPanel.Controls.Add(Me.EditBox)
        Me.LowerPanel.Controls.Add(Me.SelectButton)
        Me.LowerPanel.Controls.Add(Me.ExtraButton)
        Me.LowerPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LowerPanel.Location = New System.Drawing.Point(0, 0)
        Me.LowerPanel.Name = "LowerPanel"
        Me.LowerPanel.Size = New System.Drawing.Size(386, 30)
        Me.LowerPanel.TabIndex = 2
        '
        'PromptLabel
        '
        Me.PromptLabel.Location = New System.Drawing.Point(0, 6)
        Me.PromptLabel.Name = "PromptLabel"
        Me.PromptLabel.Size = New System.Drawing.Size(70, 16)
        Me.PromptLabel.TabIndex = 0
        '
        'EditBox
        '
        Me.EditBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditBox.Location = New System.Drawing.Point(74, 4)
        Me.EditBox.Name = "EditBox"
        Me.EditBox.Size = New System.Drawing.Size(170, 20)
        Me.EditBox.TabIndex = 1
        '
        'SelectButton
        '
        Me.SelectButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectButton.Location = New System.Drawing.Point(250, 2)
        Me.SelectButton.Name = "SelectButton"
        Me.SelectButton.Size = New System.Drawing.Size(66, 24)
        Me.SelectButton.TabIndex = 2
        Me.SelectButton.UseVisualStyleBackColor = True
        '
        'ExtraButton
        '
        Me.ExtraButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExtraButton.Location = New System.Drawing.Point(320, 2)
        Me.ExtraButton.Name = "ExtraButton"
        Me.ExtraButton.Size = New System.Drawing.Size(66, 24)
        Me.ExtraButton.TabIndex = 3
        Me.ExtraButton.UseVisualStyleBackColor = True
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.StatusLabel)
        Me.BottomPanel.Controls.Add(Me.ButtonsPanel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 470)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(386, 36)
        Me.BottomPanel.TabIndex = 2
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Location = New System.Drawing.Point(0, 10)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(180, 16)
        Me.StatusLabel.TabIndex = 0
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.Add(Me.OkButton)
        Me.ButtonsPanel.Controls.Add(Me.CancelButton)
        Me.ButtonsPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonsPanel.Location = New System.Drawing.Point(196, 0)
        Me.ButtonsPanel.Name = "ButtonsPanel"
        Me.ButtonsPanel.Size = New System.Drawing.Size(190, 36)
        Me.ButtonsPanel.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(4, 6)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(100, 6)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'GroupPanel
        '
        Me.GroupPanel.Controls.Add(Me.RadioNone)
        Me.GroupPanel.Controls.Add(Me.RadioSingleValue)
        Me.GroupPanel.Controls.Add(Me.RadioQuickList)
        Me.GroupPanel.Controls.Add(Me.RadioMultiValue)
        Me.GroupPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupPanel.Location = New System.Drawing.Point(0, 58)
        Me.GroupPanel.Name = "GroupPanel"
        Me.GroupPanel.Size = New System.Drawing.Size(386, 26)
        Me.GroupPanel.TabIndex = 3
        '
        'RadioNone
        '
        Me.RadioNone.Location = New System.Drawing.Point(0, 3)
        Me.RadioNone.Name = "RadioNone"
        Me.RadioNone.Size = New System.Drawing.Size(90, 20)
        Me.RadioNone.TabIndex = 0
        '
        'RadioSingleValue
        '
        Me.RadioSingleValue.Location = New System.Drawing.Point(96, 3)
        Me.RadioSingleValue.Name = "RadioSingleValue"
        Me.RadioSingleValue.Size = New System.Drawing.Size(90, 20)
        Me.RadioSingleValue.TabIndex = 1
        '
        'RadioQuickList
        '
        Me.RadioQuickList.Location = New System.Drawing.Point(192, 3)
        Me.RadioQuickList.Name = "RadioQuickList"
        Me.RadioQuickList.Size = New System.Drawing.Size(90, 20)
        Me.RadioQuickList.TabIndex = 2
        '
        'RadioMultiValue
        '
        Me.RadioMultiValue.Location = New System.Drawing.Point(288, 3)
        Me.RadioMultiValue.Name = "RadioMultiValue"
        Me.RadioMultiValue.Size = New System.Drawing.Size(90, 20)
        Me.RadioMultiValue.TabIndex = 3
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.HeaderLabel)
        Me.TopPanel.Controls.Add(Me.TitleLabel)
        Me.TopPanel.Controls.Add(Me.SubtitleLabel)
        Me.TopPanel.Controls.Add(Me.HelpButton)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(386, 58)
        Me.TopPanel.TabIndex = 4
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 2)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(350, 16)
        Me.HeaderLabel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.Location = New System.Drawing.Point(0, 20)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(350, 16)
        Me.TitleLabel.TabIndex = 1
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubtitleLabel.Location = New System.Drawing.Point(0, 38)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(350, 16)
        Me.SubtitleLabel.TabIndex = 2
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.Location = New System.Drawing.Point(362, 2)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(24, 24)
        Me.HelpButton.TabIndex = 3
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'HintToolTip
        '
        '
        'ParameterEntryPopupFrm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(400, 520)
        Me.Controls.Add(Me.BorderPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ParameterEntryPopupFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.BorderPanel.ResumeLayout(False)
        Me.BackPanel.ResumeLayout(False)
        Me.CurvedPanel.ResumeLayout(False)
        Me.FramePanel.ResumeLayout(False)
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        Me.MiddlePanel.ResumeLayout(False)
        Me.MiddlePanel.PerformLayout()
        Me.ItemPanel.ResumeLayout(False)
        Me.ItemPanel.PerformLayout()
        Me.RightPanel.ResumeLayout(False)
        Me.InnerPanel.ResumeLayout(False)
        Me.InnerPanel.PerformLayout()
        Me.SplitPanel.ResumeLayout(False)
        Me.SplitPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.SidePanel.ResumeLayout(False)
        Me.SidePanel.PerformLayout()
        Me.LowerPanel.ResumeLayout(False)
        Me.LowerPanel.PerformLayout()
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.ButtonsPanel.ResumeLayout(False)
        Me.ButtonsPanel.PerformLayout()
        Me.GroupPanel.ResumeLayout(False)
        Me.GroupPanel.PerformLayout()
        Me.TopPanel.ResumeLayout(False)
        Me.TopPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionList As System.Windows.Forms.CheckedListBox
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents MinValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents MaxValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents StepBox As GALVITRO2.TextBoxNC
    Friend WithEvents ValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents NoteLabel As GALVITRO2.LabelNC
    Friend WithEvents ClearAllButton As GALVITRO2.ButtonNC
    Friend WithEvents CheckAllButton As GALVITRO2.ButtonNC

    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents RadioQuickList As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioMultiValue As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioNone As GALVITRO2.RadioButtonNC
    Friend WithEvents ButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents ColumnSelectorButton As GALVITRO2.ButtonNC
    Friend WithEvents HeaderLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents SplitContainer As GALVITRO2.SplitContainerNC
    Friend WithEvents SplitPanel As GALVITRO2.PanelNC
    Friend WithEvents SelectButton As GALVITRO2.ButtonNC
    Friend WithEvents PromptLabel As GALVITRO2.LabelNC
    Friend WithEvents EditBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExtraButton As GALVITRO2.ButtonNC
    Friend WithEvents InnerPanel As GALVITRO2.PanelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents InputButton As GALVITRO2.ButtonOrange
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC

    Friend WithEvents LowerPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents HelpLabel As GALVITRO2.LabelNC
    Friend WithEvents RadioSingleValue As GALVITRO2.RadioButtonNC
    Friend WithEvents GroupPanel As GALVITRO2.PanelNC
    Friend WithEvents InfoLabel As GALVITRO2.LabelNC
    Friend WithEvents FramePanel As GALVITRO2.PanelNC
    Friend WithEvents CurvedPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents BackPanel As GALVITRO2.PanelNC
    Friend WithEvents SummaryLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ItemPanel As GALVITRO2.PanelNC
    Friend WithEvents ItemLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitsLabel As GALVITRO2.LabelNC
    Friend WithEvents InputSpreadsheetButton As GALVITRO2.ButtonNC
    Friend WithEvents ValueCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
End Class
