<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDotFrm2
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
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.MiddlePanel = New GALVITRO2.PanelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.StepSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.UnitLabel = New GALVITRO2.LabelNC()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.HeadingLine = New GALVITRO2.HeadingUnderline()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.LineWidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.GapSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SpacingPanel = New GALVITRO2.PanelNC()
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.DotSizeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FillCheckBox = New GALVITRO2.CheckBoxNC()
        Me.PatternSplitButton = New GALVITRO2.SplitButton()
        Me.ShowGridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.OffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OffsetLabel = New GALVITRO2.LabelNC()
        Me.AngleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.ScaleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ScaleComboBox = New GALVITRO2.ComboBoxNC()
        Me.StyleLabel = New GALVITRO2.LabelNC()
        Me.StyleSplitButton = New GALVITRO2.SplitButton()
        Me.StylePanel = New GALVITRO2.PanelNC()
        Me.StyleHeading = New GALVITRO2.HeadingUnderline()
        Me.LegendLabel = New GALVITRO2.LabelNC()
        Me.LegendComboBox = New GALVITRO2.ComboBoxNC()
        Me.LegendTitleLabel = New GALVITRO2.LabelNC()
        Me.LegendPositionComboBox = New GALVITRO2.ComboBoxNC()
        Me.LegendPositionLabel = New GALVITRO2.LabelNC()
        Me.LegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.NotesBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.NotesHeading = New GALVITRO2.HeadingUnderline()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.BackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.MiddlePanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        CType(Me.StepSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        CType(Me.LineWidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GapSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpacingPanel.SuspendLayout()
        CType(Me.DotSizeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AngleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StylePanel.SuspendLayout()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.Panel2.SuspendLayout()
        Me.MainSplit.SuspendLayout()
        Me.NotesBorderPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.BottomPanel)
        Me.BackPanel.Controls.Add(Me.MainSplit)
        Me.BackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.BackPanel.Size = New System.Drawing.Size(979, 674)
        Me.BackPanel.TabIndex = 0
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.OkButton)
        Me.BottomPanel.Controls.Add(Me.CancelButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(959, 44)
        Me.BottomPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(773, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(869, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'MainSplit
        '
        Me.MainSplit.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.TopPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.MiddlePanel)
        Me.MainSplit.Panel1.Controls.Add(Me.StepSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.TitleLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.DescriptionLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.ValueLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.UnitLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.ContentPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.HeadingLine)
        Me.MainSplit.Panel1.Controls.Add(Me.OptionsPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.LineWidthSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.GapSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.ColorSplitButton)
        Me.MainSplit.Panel1.Controls.Add(Me.ColorLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.DotSizeSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.FillCheckBox)
        Me.MainSplit.Panel1.Controls.Add(Me.PatternSplitButton)
        Me.MainSplit.Panel1.Controls.Add(Me.ShowGridCheckBox)
        Me.MainSplit.Panel1.Controls.Add(Me.OffsetSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.OffsetLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.AngleSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.Label2)
        Me.MainSplit.Panel1.Controls.Add(Me.ScaleSpinBox)
        Me.MainSplit.Panel1.Controls.Add(Me.ScaleLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.ScaleComboBox)
        Me.MainSplit.Panel1.Controls.Add(Me.LegendLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.LegendComboBox)
        Me.MainSplit.Panel1.Controls.Add(Me.LegendTitleLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.LegendPositionComboBox)
        Me.MainSplit.Panel1.Controls.Add(Me.LegendPositionLabel)
        Me.MainSplit.Panel1.Controls.Add(Me.LegendCheckBox)
        Me.MainSplit.Panel2.Controls.Add(Me.SpacingPanel)
        Me.MainSplit.Panel2.Controls.Add(Me.StylePanel)
        Me.MainSplit.Panel2.Controls.Add(Me.NotesPanel)
        Me.MainSplit.Panel2.Controls.Add(Me.PreviewPanel)
        Me.MainSplit.Panel2.Controls.Add(Me.FooterPanel)
        Me.MainSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplit.Name = "MainSplit"
        Me.MainSplit.SplitterDistance = 554
        Me.MainSplit.Size = New System.Drawing.Size(979, 674)
        Me.MainSplit.TabIndex = 1
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 40)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'TopPanel
        '
        Me.TopPanel.Location = New System.Drawing.Point(10, 76)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(60, 30)
        Me.TopPanel.TabIndex = 1
        '
        'MiddlePanel
        '
        Me.MiddlePanel.Location = New System.Drawing.Point(10, 112)
        Me.MiddlePanel.Name = "MiddlePanel"
        Me.MiddlePanel.Size = New System.Drawing.Size(60, 30)
        Me.MiddlePanel.TabIndex = 2
        '
        'StepSpinBox
        '
        Me.StepSpinBox.Location = New System.Drawing.Point(10, 148)
        Me.StepSpinBox.Name = "StepSpinBox"
        Me.StepSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.StepSpinBox.TabIndex = 3
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 176)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 4
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(10, 202)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(110, 20)
        Me.DescriptionLabel.TabIndex = 5
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(10, 228)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(110, 20)
        Me.ValueLabel.TabIndex = 6
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(10, 254)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(110, 20)
        Me.UnitLabel.TabIndex = 7
        '
        'ContentPanel
        '
        Me.ContentPanel.Location = New System.Drawing.Point(10, 280)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(60, 30)
        Me.ContentPanel.TabIndex = 8
        '
        'HeadingLine
        '
        Me.HeadingLine.Location = New System.Drawing.Point(10, 10)
        Me.HeadingLine.Name = "HeadingLine"
        Me.HeadingLine.Size = New System.Drawing.Size(540, 24)
        Me.HeadingLine.TabIndex = 9
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 316)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.OptionsPanel.TabIndex = 10
        '
        'LineWidthSpinBox
        '
        Me.LineWidthSpinBox.Location = New System.Drawing.Point(10, 352)
        Me.LineWidthSpinBox.Name = "LineWidthSpinBox"
        Me.LineWidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.LineWidthSpinBox.TabIndex = 11
        '
        'GapSpinBox
        '
        Me.GapSpinBox.Location = New System.Drawing.Point(86, 352)
        Me.GapSpinBox.Name = "GapSpinBox"
        Me.GapSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.GapSpinBox.TabIndex = 12
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.AnimationSpeed = 0
        Me.ColorSplitButton.ButtonCount = 36
        Me.ColorSplitButton.ButtonHeight = 30
        Me.ColorSplitButton.ButtonWidth = 30
        Me.ColorSplitButton.ColumnCount = 9
        Me.ColorSplitButton.CustomButtonShow = True
        Me.ColorSplitButton.Location = New System.Drawing.Point(126, 380)
        Me.ColorSplitButton.Name = "ColorSplitButton"
        Me.ColorSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplitButton.TabIndex = 13
        Me.ColorSplitButton.UseVisualStyleBackColor = True
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(10, 380)
        Me.ColorLabel.Name = "ColorLabel"
        Me.ColorLabel.Size = New System.Drawing.Size(110, 20)
        Me.ColorLabel.TabIndex = 14
        '
        'DotSizeSpinBox
        '
        Me.DotSizeSpinBox.Location = New System.Drawing.Point(222, 380)
        Me.DotSizeSpinBox.Name = "DotSizeSpinBox"
        Me.DotSizeSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.DotSizeSpinBox.TabIndex = 15
        '
        'FillCheckBox
        '
        Me.FillCheckBox.Location = New System.Drawing.Point(298, 380)
        Me.FillCheckBox.Name = "FillCheckBox"
        Me.FillCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.FillCheckBox.TabIndex = 16
        Me.FillCheckBox.UseVisualStyleBackColor = True
        '
        'PatternSplitButton
        '
        Me.PatternSplitButton.AnimationSpeed = 0
        Me.PatternSplitButton.Location = New System.Drawing.Point(454, 380)
        Me.PatternSplitButton.Name = "PatternSplitButton"
        Me.PatternSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.PatternSplitButton.TabIndex = 17
        Me.PatternSplitButton.UseVisualStyleBackColor = True
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(10, 412)
        Me.ShowGridCheckBox.Name = "ShowGridCheckBox"
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowGridCheckBox.TabIndex = 18
        Me.ShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'OffsetSpinBox
        '
        Me.OffsetSpinBox.Location = New System.Drawing.Point(126, 440)
        Me.OffsetSpinBox.Name = "OffsetSpinBox"
        Me.OffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.OffsetSpinBox.TabIndex = 19
        '
        'OffsetLabel
        '
        Me.OffsetLabel.Location = New System.Drawing.Point(10, 440)
        Me.OffsetLabel.Name = "OffsetLabel"
        Me.OffsetLabel.Size = New System.Drawing.Size(110, 20)
        Me.OffsetLabel.TabIndex = 20
        '
        'AngleSpinBox
        '
        Me.AngleSpinBox.Location = New System.Drawing.Point(202, 440)
        Me.AngleSpinBox.Name = "AngleSpinBox"
        Me.AngleSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.AngleSpinBox.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 468)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 22
        '
        'ScaleSpinBox
        '
        Me.ScaleSpinBox.Location = New System.Drawing.Point(126, 494)
        Me.ScaleSpinBox.Name = "ScaleSpinBox"
        Me.ScaleSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ScaleSpinBox.TabIndex = 23
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(10, 494)
        Me.ScaleLabel.Name = "ScaleLabel"
        Me.ScaleLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScaleLabel.TabIndex = 24
        '
        'ScaleComboBox
        '
        Me.ScaleComboBox.FormattingEnabled = True
        Me.ScaleComboBox.Location = New System.Drawing.Point(202, 494)
        Me.ScaleComboBox.Name = "ScaleComboBox"
        Me.ScaleComboBox.Size = New System.Drawing.Size(150, 22)
        Me.ScaleComboBox.TabIndex = 25
        '
        'LegendLabel
        '
        Me.LegendLabel.Location = New System.Drawing.Point(10, 522)
        Me.LegendLabel.Name = "LegendLabel"
        Me.LegendLabel.Size = New System.Drawing.Size(110, 20)
        Me.LegendLabel.TabIndex = 26
        '
        'LegendComboBox
        '
        Me.LegendComboBox.FormattingEnabled = True
        Me.LegendComboBox.Location = New System.Drawing.Point(126, 522)
        Me.LegendComboBox.Name = "LegendComboBox"
        Me.LegendComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LegendComboBox.TabIndex = 27
        '
        'LegendTitleLabel
        '
        Me.LegendTitleLabel.Location = New System.Drawing.Point(10, 550)
        Me.LegendTitleLabel.Name = "LegendTitleLabel"
        Me.LegendTitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.LegendTitleLabel.TabIndex = 28
        '
        'LegendPositionComboBox
        '
        Me.LegendPositionComboBox.FormattingEnabled = True
        Me.LegendPositionComboBox.Location = New System.Drawing.Point(126, 576)
        Me.LegendPositionComboBox.Name = "LegendPositionComboBox"
        Me.LegendPositionComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LegendPositionComboBox.TabIndex = 29
        '
        'LegendPositionLabel
        '
        Me.LegendPositionLabel.Location = New System.Drawing.Point(10, 576)
        Me.LegendPositionLabel.Name = "LegendPositionLabel"
        Me.LegendPositionLabel.Size = New System.Drawing.Size(110, 20)
        Me.LegendPositionLabel.TabIndex = 30
        '
        'LegendCheckBox
        '
        Me.LegendCheckBox.Location = New System.Drawing.Point(282, 522)
        Me.LegendCheckBox.Name = "LegendCheckBox"
        Me.LegendCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.LegendCheckBox.TabIndex = 31
        Me.LegendCheckBox.UseVisualStyleBackColor = True
        '
        'SpacingPanel
        '
        Me.SpacingPanel.Location = New System.Drawing.Point(10, 10)
        Me.SpacingPanel.Name = "SpacingPanel"
        Me.SpacingPanel.Size = New System.Drawing.Size(60, 30)
        Me.SpacingPanel.TabIndex = 0
        '
        'StylePanel
        '
        Me.StylePanel.Controls.Add(Me.StyleLabel)
        Me.StylePanel.Controls.Add(Me.StyleSplitButton)
        Me.StylePanel.Controls.Add(Me.StyleHeading)
        Me.StylePanel.Location = New System.Drawing.Point(10, 46)
        Me.StylePanel.Name = "StylePanel"
        Me.StylePanel.Size = New System.Drawing.Size(226, 76)
        Me.StylePanel.TabIndex = 1
        '
        'StyleLabel
        '
        Me.StyleLabel.Location = New System.Drawing.Point(10, 40)
        Me.StyleLabel.Name = "StyleLabel"
        Me.StyleLabel.Size = New System.Drawing.Size(110, 20)
        Me.StyleLabel.TabIndex = 0
        '
        'StyleSplitButton
        '
        Me.StyleSplitButton.AnimationSpeed = 0
        Me.StyleSplitButton.Location = New System.Drawing.Point(126, 40)
        Me.StyleSplitButton.Name = "StyleSplitButton"
        Me.StyleSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.StyleSplitButton.TabIndex = 1
        Me.StyleSplitButton.UseVisualStyleBackColor = True
        '
        'StyleHeading
        '
        Me.StyleHeading.Location = New System.Drawing.Point(10, 10)
        Me.StyleHeading.Name = "StyleHeading"
        Me.StyleHeading.Size = New System.Drawing.Size(540, 24)
        Me.StyleHeading.TabIndex = 2
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.NotesBorderPanel)
        Me.NotesPanel.Location = New System.Drawing.Point(10, 128)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Size = New System.Drawing.Size(340, 156)
        Me.NotesPanel.TabIndex = 2
        '
        'NotesBorderPanel
        '
        Me.NotesBorderPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesBorderPanel.Controls.Add(Me.NotesHeading)
        Me.NotesBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.NotesBorderPanel.Name = "NotesBorderPanel"
        Me.NotesBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.NotesBorderPanel.Size = New System.Drawing.Size(320, 130)
        Me.NotesBorderPanel.TabIndex = 0
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 40)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        '
        'NotesHeading
        '
        Me.NotesHeading.Location = New System.Drawing.Point(10, 10)
        Me.NotesHeading.Name = "NotesHeading"
        Me.NotesHeading.Size = New System.Drawing.Size(540, 24)
        Me.NotesHeading.TabIndex = 1
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 290)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(60, 30)
        Me.PreviewPanel.TabIndex = 3
        '
        'FooterPanel
        '
        Me.FooterPanel.Location = New System.Drawing.Point(10, 326)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(60, 30)
        Me.FooterPanel.TabIndex = 4
        '
        'BorderDotFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(979, 674)
        Me.Controls.Add(Me.BackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BorderDotFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.NotesPanel.ResumeLayout(False)
        Me.NotesBorderPanel.ResumeLayout(False)
        Me.MainSplit.Panel1.ResumeLayout(False)
        Me.MainSplit.Panel2.ResumeLayout(False)
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.ResumeLayout(False)
        Me.StylePanel.ResumeLayout(False)
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AngleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DotSizeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpacingPanel.ResumeLayout(False)
        CType(Me.GapSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineWidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.StepSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomPanel.ResumeLayout(False)
        Me.MiddlePanel.ResumeLayout(False)
        Me.TopPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.BackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents StepSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents HeadingLine As GALVITRO2.HeadingUnderline
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents LineWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GapSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SpacingPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents DotSizeSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PatternSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents AngleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents ScaleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents StyleSplitButton As GALVITRO2.SplitButton
    Friend WithEvents StylePanel As GALVITRO2.PanelNC
    Friend WithEvents StyleHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LegendLabel As GALVITRO2.LabelNC
    Friend WithEvents LegendComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LegendTitleLabel As GALVITRO2.LabelNC
    Friend WithEvents LegendPositionComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LegendPositionLabel As GALVITRO2.LabelNC
    Friend WithEvents LegendCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents NotesBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents NotesHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
End Class
