<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDTraceFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.ShowBorderCheckBox = New GALVITRO2.CheckBoxNC()
        Me.TracePanel = New GALVITRO2.PanelNC()
        Me.FirstSplitButton = New GALVITRO2.SplitButton()
        Me.FirstButtonLabel = New GALVITRO2.LabelNC()
        Me.SecondSplitButton = New GALVITRO2.SplitButton()
        Me.SecondButtonLabel = New GALVITRO2.LabelNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ShowGridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.GridSpacingSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OffsetPanel = New GALVITRO2.PanelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.OffsetHeadingRule = New GALVITRO2.HeadingUnderline()
        Me.ScalePanel = New GALVITRO2.PanelNC()
        Me.ScaleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ScaleStepSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ScaleStepLabel = New GALVITRO2.LabelNC()
        Me.LayerPanel = New GALVITRO2.PanelNC()
        Me.LayerSplitButton = New GALVITRO2.SplitButton()
        Me.LayerLabel = New GALVITRO2.LabelNC()
        Me.LayerSpinBox = New GALVITRO2.SpinBoxNC()
        Me.LayerCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SymbolPanel = New GALVITRO2.PanelNC()
        Me.SymbolSplitButton = New GALVITRO2.SplitButton()
        Me.SymbolCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SymbolSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SymbolHeadingRule = New GALVITRO2.HeadingUnderline()
        Me.SymbolLabel = New GALVITRO2.LabelNC()
        Me.FillPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.LineGroupPanel = New GALVITRO2.PanelNC()
        Me.LineGroupDetailPanel = New GALVITRO2.PanelNC()
        Me.LinePanel = New GALVITRO2.PanelNC()
        Me.LineLabel = New GALVITRO2.LabelNC()
        Me.LineHeadingRule = New GALVITRO2.HeadingUnderline()
        Me.FillTypeComboBox = New GALVITRO2.ComboBoxNC()
        Me.FillPatternComboBox = New GALVITRO2.ComboBoxNC()
        Me.FillLabel = New GALVITRO2.LabelNC()
        Me.LineStyleComboBox = New GALVITRO2.ComboBoxNC()
        Me.LineStyleLabel = New GALVITRO2.LabelNC()
        Me.LineVisibleCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LineSmoothCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LineDashedCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LineWidthComboBox = New GALVITRO2.ComboBoxNC()
        Me.LineWidthLabel = New GALVITRO2.LabelNC()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.ContentBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.TracePanel.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSpacingSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OffsetPanel.SuspendLayout()
        Me.ScalePanel.SuspendLayout()
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleStepSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayerPanel.SuspendLayout()
        CType(Me.LayerSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SymbolPanel.SuspendLayout()
        CType(Me.SymbolSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FillPanel.SuspendLayout()
        Me.LineGroupPanel.SuspendLayout()
        Me.LineGroupDetailPanel.SuspendLayout()
        Me.LinePanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.ContentBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(981, 578)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(961, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(775, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(871, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeaderPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TitleLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowBorderCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TracePanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FirstSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FirstButtonLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondButtonLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.WidthSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowGridCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.GridSpacingSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.OffsetPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ScalePanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RichTextBox_Notes)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.LayerPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SymbolPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.FillPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.LinePanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ContentPanel)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.SplitterDistance = 438
        Me.MainSplitContainer.Size = New System.Drawing.Size(981, 578)
        Me.MainSplitContainer.TabIndex = 1
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 46)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 82)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 2
        '
        'ShowBorderCheckBox
        '
        Me.ShowBorderCheckBox.Location = New System.Drawing.Point(126, 82)
        Me.ShowBorderCheckBox.Name = "ShowBorderCheckBox"
        Me.ShowBorderCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowBorderCheckBox.TabIndex = 3
        Me.ShowBorderCheckBox.UseVisualStyleBackColor = True
        '
        'TracePanel
        '
        Me.TracePanel.Location = New System.Drawing.Point(10, 110)
        Me.TracePanel.Name = "TracePanel"
        Me.TracePanel.Size = New System.Drawing.Size(60, 30)
        Me.TracePanel.TabIndex = 4
        '
        'FirstSplitButton
        '
        Me.FirstSplitButton.AnimationSpeed = 0
        Me.FirstSplitButton.Location = New System.Drawing.Point(10, 146)
        Me.FirstSplitButton.Name = "FirstSplitButton"
        Me.FirstSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.FirstSplitButton.TabIndex = 5
        Me.FirstSplitButton.UseVisualStyleBackColor = True
        '
        'FirstButtonLabel
        '
        Me.FirstButtonLabel.Location = New System.Drawing.Point(10, 178)
        Me.FirstButtonLabel.Name = "FirstButtonLabel"
        Me.FirstButtonLabel.Size = New System.Drawing.Size(110, 20)
        Me.FirstButtonLabel.TabIndex = 6
        '
        'SecondSplitButton
        '
        Me.SecondSplitButton.AnimationSpeed = 0
        Me.SecondSplitButton.Location = New System.Drawing.Point(126, 178)
        Me.SecondSplitButton.Name = "SecondSplitButton"
        Me.SecondSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondSplitButton.TabIndex = 7
        Me.SecondSplitButton.UseVisualStyleBackColor = True
        '
        'SecondButtonLabel
        '
        Me.SecondButtonLabel.Location = New System.Drawing.Point(10, 210)
        Me.SecondButtonLabel.Name = "SecondButtonLabel"
        Me.SecondButtonLabel.Size = New System.Drawing.Size(110, 20)
        Me.SecondButtonLabel.TabIndex = 8
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(126, 210)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 9
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(202, 210)
        Me.ShowGridCheckBox.Name = "ShowGridCheckBox"
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowGridCheckBox.TabIndex = 10
        Me.ShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'GridSpacingSpinBox
        '
        Me.GridSpacingSpinBox.Location = New System.Drawing.Point(358, 210)
        Me.GridSpacingSpinBox.Name = "GridSpacingSpinBox"
        Me.GridSpacingSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.GridSpacingSpinBox.TabIndex = 11
        '
        'OffsetPanel
        '
        Me.OffsetPanel.Controls.Add(Me.OffsetSpinBox)
        Me.OffsetPanel.Controls.Add(Me.OffsetHeadingRule)
        Me.OffsetPanel.Location = New System.Drawing.Point(10, 238)
        Me.OffsetPanel.Name = "OffsetPanel"
        Me.OffsetPanel.Size = New System.Drawing.Size(90, 72)
        Me.OffsetPanel.TabIndex = 12
        '
        'OffsetSpinBox
        '
        Me.OffsetSpinBox.Location = New System.Drawing.Point(10, 40)
        Me.OffsetSpinBox.Name = "OffsetSpinBox"
        Me.OffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.OffsetSpinBox.TabIndex = 0
        '
        'OffsetHeadingRule
        '
        Me.OffsetHeadingRule.Location = New System.Drawing.Point(10, 10)
        Me.OffsetHeadingRule.Name = "OffsetHeadingRule"
        Me.OffsetHeadingRule.Size = New System.Drawing.Size(540, 24)
        Me.OffsetHeadingRule.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 316)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 13
        '
        'ScalePanel
        '
        Me.ScalePanel.Controls.Add(Me.ScaleSpinBox)
        Me.ScalePanel.Controls.Add(Me.ScaleLabel)
        Me.ScalePanel.Controls.Add(Me.ScaleStepSpinBox)
        Me.ScalePanel.Controls.Add(Me.ScaleStepLabel)
        Me.ScalePanel.Location = New System.Drawing.Point(10, 342)
        Me.ScalePanel.Name = "ScalePanel"
        Me.ScalePanel.Size = New System.Drawing.Size(206, 70)
        Me.ScalePanel.TabIndex = 14
        '
        'ScaleSpinBox
        '
        Me.ScaleSpinBox.Location = New System.Drawing.Point(126, 10)
        Me.ScaleSpinBox.Name = "ScaleSpinBox"
        Me.ScaleSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ScaleSpinBox.TabIndex = 0
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(10, 10)
        Me.ScaleLabel.Name = "ScaleLabel"
        Me.ScaleLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScaleLabel.TabIndex = 1
        '
        'ScaleStepSpinBox
        '
        Me.ScaleStepSpinBox.Location = New System.Drawing.Point(126, 38)
        Me.ScaleStepSpinBox.Name = "ScaleStepSpinBox"
        Me.ScaleStepSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ScaleStepSpinBox.TabIndex = 2
        '
        'ScaleStepLabel
        '
        Me.ScaleStepLabel.Location = New System.Drawing.Point(10, 38)
        Me.ScaleStepLabel.Name = "ScaleStepLabel"
        Me.ScaleStepLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScaleStepLabel.TabIndex = 3
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 418)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 15
        '
        'LayerPanel
        '
        Me.LayerPanel.Controls.Add(Me.LayerSplitButton)
        Me.LayerPanel.Controls.Add(Me.LayerLabel)
        Me.LayerPanel.Controls.Add(Me.LayerSpinBox)
        Me.LayerPanel.Controls.Add(Me.LayerCheckBox)
        Me.LayerPanel.Location = New System.Drawing.Point(10, 10)
        Me.LayerPanel.Name = "LayerPanel"
        Me.LayerPanel.Size = New System.Drawing.Size(458, 46)
        Me.LayerPanel.TabIndex = 0
        '
        'LayerSplitButton
        '
        Me.LayerSplitButton.AnimationSpeed = 0
        Me.LayerSplitButton.Location = New System.Drawing.Point(126, 10)
        Me.LayerSplitButton.Name = "LayerSplitButton"
        Me.LayerSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.LayerSplitButton.TabIndex = 0
        Me.LayerSplitButton.UseVisualStyleBackColor = True
        '
        'LayerLabel
        '
        Me.LayerLabel.Location = New System.Drawing.Point(10, 10)
        Me.LayerLabel.Name = "LayerLabel"
        Me.LayerLabel.Size = New System.Drawing.Size(110, 20)
        Me.LayerLabel.TabIndex = 1
        '
        'LayerSpinBox
        '
        Me.LayerSpinBox.Location = New System.Drawing.Point(222, 10)
        Me.LayerSpinBox.Name = "LayerSpinBox"
        Me.LayerSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.LayerSpinBox.TabIndex = 2
        '
        'LayerCheckBox
        '
        Me.LayerCheckBox.Location = New System.Drawing.Point(298, 10)
        Me.LayerCheckBox.Name = "LayerCheckBox"
        Me.LayerCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.LayerCheckBox.TabIndex = 3
        Me.LayerCheckBox.UseVisualStyleBackColor = True
        '
        'SymbolPanel
        '
        Me.SymbolPanel.Controls.Add(Me.SymbolSplitButton)
        Me.SymbolPanel.Controls.Add(Me.SymbolCheckBox)
        Me.SymbolPanel.Controls.Add(Me.SymbolSpinBox)
        Me.SymbolPanel.Controls.Add(Me.SymbolHeadingRule)
        Me.SymbolPanel.Controls.Add(Me.SymbolLabel)
        Me.SymbolPanel.Location = New System.Drawing.Point(10, 62)
        Me.SymbolPanel.Name = "SymbolPanel"
        Me.SymbolPanel.Size = New System.Drawing.Size(458, 76)
        Me.SymbolPanel.TabIndex = 1
        '
        'SymbolSplitButton
        '
        Me.SymbolSplitButton.AnimationSpeed = 0
        Me.SymbolSplitButton.Location = New System.Drawing.Point(126, 40)
        Me.SymbolSplitButton.Name = "SymbolSplitButton"
        Me.SymbolSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.SymbolSplitButton.TabIndex = 0
        Me.SymbolSplitButton.UseVisualStyleBackColor = True
        '
        'SymbolCheckBox
        '
        Me.SymbolCheckBox.Location = New System.Drawing.Point(222, 40)
        Me.SymbolCheckBox.Name = "SymbolCheckBox"
        Me.SymbolCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.SymbolCheckBox.TabIndex = 1
        Me.SymbolCheckBox.UseVisualStyleBackColor = True
        '
        'SymbolSpinBox
        '
        Me.SymbolSpinBox.Location = New System.Drawing.Point(378, 40)
        Me.SymbolSpinBox.Name = "SymbolSpinBox"
        Me.SymbolSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.SymbolSpinBox.TabIndex = 2
        '
        'SymbolHeadingRule
        '
        Me.SymbolHeadingRule.Location = New System.Drawing.Point(10, 10)
        Me.SymbolHeadingRule.Name = "SymbolHeadingRule"
        Me.SymbolHeadingRule.Size = New System.Drawing.Size(540, 24)
        Me.SymbolHeadingRule.TabIndex = 3
        '
        'SymbolLabel
        '
        Me.SymbolLabel.Location = New System.Drawing.Point(10, 40)
        Me.SymbolLabel.Name = "SymbolLabel"
        Me.SymbolLabel.Size = New System.Drawing.Size(110, 20)
        Me.SymbolLabel.TabIndex = 4
        '
        'FillPanel
        '
        Me.FillPanel.Controls.Add(Me.FillTypeComboBox)
        Me.FillPanel.Controls.Add(Me.FillPatternComboBox)
        Me.FillPanel.Controls.Add(Me.FillLabel)
        Me.FillPanel.Location = New System.Drawing.Point(10, 144)
        Me.FillPanel.Name = "FillPanel"
        Me.FillPanel.Size = New System.Drawing.Size(326, 68)
        Me.FillPanel.TabIndex = 2
        '
        'FillTypeComboBox
        '
        Me.FillTypeComboBox.FormattingEnabled = True
        Me.FillTypeComboBox.Location = New System.Drawing.Point(10, 10)
        Me.FillTypeComboBox.Name = "FillTypeComboBox"
        Me.FillTypeComboBox.Size = New System.Drawing.Size(150, 22)
        Me.FillTypeComboBox.TabIndex = 0
        '
        'FillPatternComboBox
        '
        Me.FillPatternComboBox.FormattingEnabled = True
        Me.FillPatternComboBox.Location = New System.Drawing.Point(166, 10)
        Me.FillPatternComboBox.Name = "FillPatternComboBox"
        Me.FillPatternComboBox.Size = New System.Drawing.Size(150, 22)
        Me.FillPatternComboBox.TabIndex = 1
        '
        'FillLabel
        '
        Me.FillLabel.Location = New System.Drawing.Point(10, 38)
        Me.FillLabel.Name = "FillLabel"
        Me.FillLabel.Size = New System.Drawing.Size(110, 20)
        Me.FillLabel.TabIndex = 2
        '
        'LinePanel
        '
        Me.LinePanel.Controls.Add(Me.LineGroupPanel)
        Me.LinePanel.Controls.Add(Me.LineLabel)
        Me.LinePanel.Controls.Add(Me.LineHeadingRule)
        Me.LinePanel.Controls.Add(Me.LineStyleComboBox)
        Me.LinePanel.Controls.Add(Me.LineStyleLabel)
        Me.LinePanel.Controls.Add(Me.LineVisibleCheckBox)
        Me.LinePanel.Controls.Add(Me.LineSmoothCheckBox)
        Me.LinePanel.Controls.Add(Me.LineDashedCheckBox)
        Me.LinePanel.Controls.Add(Me.LineWidthComboBox)
        Me.LinePanel.Controls.Add(Me.LineWidthLabel)
        Me.LinePanel.Location = New System.Drawing.Point(10, 218)
        Me.LinePanel.Name = "LinePanel"
        Me.LinePanel.Size = New System.Drawing.Size(442, 216)
        Me.LinePanel.TabIndex = 3
        '
        'LineGroupPanel
        '
        Me.LineGroupPanel.Controls.Add(Me.LineGroupDetailPanel)
        Me.LineGroupPanel.Location = New System.Drawing.Point(10, 40)
        Me.LineGroupPanel.Name = "LineGroupPanel"
        Me.LineGroupPanel.Size = New System.Drawing.Size(80, 56)
        Me.LineGroupPanel.TabIndex = 0
        '
        'LineGroupDetailPanel
        '
        Me.LineGroupDetailPanel.Location = New System.Drawing.Point(10, 10)
        Me.LineGroupDetailPanel.Name = "LineGroupDetailPanel"
        Me.LineGroupDetailPanel.Size = New System.Drawing.Size(60, 30)
        Me.LineGroupDetailPanel.TabIndex = 0
        '
        'LineLabel
        '
        Me.LineLabel.Location = New System.Drawing.Point(10, 102)
        Me.LineLabel.Name = "LineLabel"
        Me.LineLabel.Size = New System.Drawing.Size(110, 20)
        Me.LineLabel.TabIndex = 1
        '
        'LineHeadingRule
        '
        Me.LineHeadingRule.Location = New System.Drawing.Point(10, 10)
        Me.LineHeadingRule.Name = "LineHeadingRule"
        Me.LineHeadingRule.Size = New System.Drawing.Size(540, 24)
        Me.LineHeadingRule.TabIndex = 2
        '
        'LineStyleComboBox
        '
        Me.LineStyleComboBox.FormattingEnabled = True
        Me.LineStyleComboBox.Location = New System.Drawing.Point(126, 128)
        Me.LineStyleComboBox.Name = "LineStyleComboBox"
        Me.LineStyleComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LineStyleComboBox.TabIndex = 3
        '
        'LineStyleLabel
        '
        Me.LineStyleLabel.Location = New System.Drawing.Point(10, 128)
        Me.LineStyleLabel.Name = "LineStyleLabel"
        Me.LineStyleLabel.Size = New System.Drawing.Size(110, 20)
        Me.LineStyleLabel.TabIndex = 4
        '
        'LineVisibleCheckBox
        '
        Me.LineVisibleCheckBox.Location = New System.Drawing.Point(282, 128)
        Me.LineVisibleCheckBox.Name = "LineVisibleCheckBox"
        Me.LineVisibleCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.LineVisibleCheckBox.TabIndex = 5
        Me.LineVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'LineSmoothCheckBox
        '
        Me.LineSmoothCheckBox.Location = New System.Drawing.Point(10, 156)
        Me.LineSmoothCheckBox.Name = "LineSmoothCheckBox"
        Me.LineSmoothCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.LineSmoothCheckBox.TabIndex = 6
        Me.LineSmoothCheckBox.UseVisualStyleBackColor = True
        '
        'LineDashedCheckBox
        '
        Me.LineDashedCheckBox.Location = New System.Drawing.Point(166, 156)
        Me.LineDashedCheckBox.Name = "LineDashedCheckBox"
        Me.LineDashedCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.LineDashedCheckBox.TabIndex = 7
        Me.LineDashedCheckBox.UseVisualStyleBackColor = True
        '
        'LineWidthComboBox
        '
        Me.LineWidthComboBox.FormattingEnabled = True
        Me.LineWidthComboBox.Location = New System.Drawing.Point(126, 184)
        Me.LineWidthComboBox.Name = "LineWidthComboBox"
        Me.LineWidthComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LineWidthComboBox.TabIndex = 8
        '
        'LineWidthLabel
        '
        Me.LineWidthLabel.Location = New System.Drawing.Point(10, 184)
        Me.LineWidthLabel.Name = "LineWidthLabel"
        Me.LineWidthLabel.Size = New System.Drawing.Size(110, 20)
        Me.LineWidthLabel.TabIndex = 9
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.ContentBorderPanel)
        Me.ContentPanel.Location = New System.Drawing.Point(10, 440)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(80, 56)
        Me.ContentPanel.TabIndex = 4
        '
        'ContentBorderPanel
        '
        Me.ContentBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.ContentBorderPanel.Name = "ContentBorderPanel"
        Me.ContentBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ContentBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.ContentBorderPanel.TabIndex = 0
        '
        'BorderDTraceFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(981, 578)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BorderDTraceFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentBorderPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.LinePanel.ResumeLayout(False)
        Me.LineGroupDetailPanel.ResumeLayout(False)
        Me.LineGroupPanel.ResumeLayout(False)
        Me.FillPanel.ResumeLayout(False)
        CType(Me.SymbolSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SymbolPanel.ResumeLayout(False)
        CType(Me.LayerSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayerPanel.ResumeLayout(False)
        CType(Me.ScaleStepSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScalePanel.ResumeLayout(False)
        Me.OffsetPanel.ResumeLayout(False)
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSpacingSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TracePanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ShowBorderCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TracePanel As GALVITRO2.PanelNC
    Friend WithEvents FirstSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FirstButtonLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SecondButtonLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents GridSpacingSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetPanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents OffsetHeadingRule As GALVITRO2.HeadingUnderline
    Friend WithEvents ScalePanel As GALVITRO2.PanelNC
    Friend WithEvents ScaleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleStepSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ScaleStepLabel As GALVITRO2.LabelNC
    Friend WithEvents LayerPanel As GALVITRO2.PanelNC
    Friend WithEvents LayerSplitButton As GALVITRO2.SplitButton
    Friend WithEvents LayerLabel As GALVITRO2.LabelNC
    Friend WithEvents LayerSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents LayerCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SymbolPanel As GALVITRO2.PanelNC
    Friend WithEvents SymbolSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SymbolCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SymbolSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SymbolHeadingRule As GALVITRO2.HeadingUnderline
    Friend WithEvents SymbolLabel As GALVITRO2.LabelNC
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents LineGroupPanel As GALVITRO2.PanelNC
    Friend WithEvents LineGroupDetailPanel As GALVITRO2.PanelNC
    Friend WithEvents LinePanel As GALVITRO2.PanelNC
    Friend WithEvents LineLabel As GALVITRO2.LabelNC
    Friend WithEvents LineHeadingRule As GALVITRO2.HeadingUnderline
    Friend WithEvents FillTypeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FillPatternComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents LineStyleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineStyleLabel As GALVITRO2.LabelNC
    Friend WithEvents LineVisibleCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineSmoothCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineDashedCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LineWidthComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineWidthLabel As GALVITRO2.LabelNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ContentBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
