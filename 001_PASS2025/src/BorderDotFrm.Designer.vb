<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDotFrm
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TopBarPanel = New GALVITRO2.PanelNC()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.ThicknessSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.UnitLabel = New GALVITRO2.LabelNC()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.ContentHeading = New GALVITRO2.HeadingUnderline()
        Me.SettingsPanel = New GALVITRO2.PanelNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.HeightSpinBox = New GALVITRO2.SpinBoxNC()
        Me.StylePanel = New GALVITRO2.PanelNC()
        Me.StyleSplitButton = New GALVITRO2.SplitButton()
        Me.StyleLabel = New GALVITRO2.LabelNC()
        Me.GapSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ShowGridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.GridPanel = New GALVITRO2.PanelNC()
        Me.GridSplitButton = New GALVITRO2.SplitButton()
        Me.SnapCheckBox = New GALVITRO2.CheckBoxNC()
        Me.OffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OffsetLabel = New GALVITRO2.LabelNC()
        Me.SecondOffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.CountSpinBox = New GALVITRO2.SpinBoxNC()
        Me.CountLabel = New GALVITRO2.LabelNC()
        Me.ModeComboBox = New GALVITRO2.ComboBoxNC()
        Me.ModeLabel = New GALVITRO2.LabelNC()
        Me.ModePanel = New GALVITRO2.PanelNC()
        Me.ModeSplitButton = New GALVITRO2.SplitButton()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.FooterHeading = New GALVITRO2.HeadingUnderline()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.FooterComboBox = New GALVITRO2.ComboBoxNC()
        Me.ScaleLabel = New GALVITRO2.LabelNC()
        Me.ScaleComboBox = New GALVITRO2.ComboBoxNC()
        Me.ScaleUnitLabel = New GALVITRO2.LabelNC()
        Me.EnableCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.NotesBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.NotesHeading = New GALVITRO2.HeadingUnderline()
        Me.SidePanelOne = New GALVITRO2.PanelNC()
        Me.SidePanelTwo = New GALVITRO2.PanelNC()
        Me.SidePanelThree = New GALVITRO2.PanelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TopBarPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        CType(Me.ThicknessSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        Me.SettingsPanel.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeightSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StylePanel.SuspendLayout()
        CType(Me.GapSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridPanel.SuspendLayout()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondOffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModePanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.NotesBorderPanel.SuspendLayout()
        Me.SidePanelOne.SuspendLayout()
        Me.SidePanelTwo.SuspendLayout()
        Me.SidePanelThree.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.SplitContainerMain)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(1021, 672)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.ApplyButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(1001, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(815, 9)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 0
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(911, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.TopBarPanel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.LeftPanel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.RightPanel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ThicknessSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.TitleLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ValueLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.UnitLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.HintLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ContentPanel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SettingsPanel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.WidthSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.HeightSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.GapSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ShowGridCheckBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SnapCheckBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.OffsetSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.OffsetLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SecondOffsetSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.CountSpinBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.CountLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.FooterHeading)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.FooterLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.FooterComboBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ScaleLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ScaleComboBox)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.ScaleUnitLabel)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.EnableCheckBox)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.StylePanel)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.GridPanel)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.ModePanel)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.NotesBorderPanel)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SidePanelOne)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SidePanelTwo)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SidePanelThree)
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.Name = "SplitContainerMain"
        Me.SplitContainerMain.SplitterDistance = 554
        Me.SplitContainerMain.Size = New System.Drawing.Size(1021, 672)
        Me.SplitContainerMain.TabIndex = 1
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 40)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'TopBarPanel
        '
        Me.TopBarPanel.Location = New System.Drawing.Point(10, 76)
        Me.TopBarPanel.Name = "TopBarPanel"
        Me.TopBarPanel.Size = New System.Drawing.Size(60, 30)
        Me.TopBarPanel.TabIndex = 1
        '
        'LeftPanel
        '
        Me.LeftPanel.Location = New System.Drawing.Point(10, 112)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(60, 30)
        Me.LeftPanel.TabIndex = 2
        '
        'RightPanel
        '
        Me.RightPanel.Location = New System.Drawing.Point(10, 148)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(60, 30)
        Me.RightPanel.TabIndex = 3
        '
        'ThicknessSpinBox
        '
        Me.ThicknessSpinBox.Location = New System.Drawing.Point(10, 184)
        Me.ThicknessSpinBox.Name = "ThicknessSpinBox"
        Me.ThicknessSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ThicknessSpinBox.TabIndex = 4
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 212)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 5
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(10, 238)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(110, 20)
        Me.ValueLabel.TabIndex = 6
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(10, 264)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(110, 20)
        Me.UnitLabel.TabIndex = 7
        '
        'HintLabel
        '
        Me.HintLabel.Location = New System.Drawing.Point(10, 290)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(110, 20)
        Me.HintLabel.TabIndex = 8
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.ContentHeading)
        Me.ContentPanel.Location = New System.Drawing.Point(10, 316)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(60, 50)
        Me.ContentPanel.TabIndex = 9
        '
        'ContentHeading
        '
        Me.ContentHeading.Location = New System.Drawing.Point(10, 10)
        Me.ContentHeading.Name = "ContentHeading"
        Me.ContentHeading.Size = New System.Drawing.Size(540, 24)
        Me.ContentHeading.TabIndex = 0
        '
        'SettingsPanel
        '
        Me.SettingsPanel.Location = New System.Drawing.Point(10, 372)
        Me.SettingsPanel.Name = "SettingsPanel"
        Me.SettingsPanel.Size = New System.Drawing.Size(60, 30)
        Me.SettingsPanel.TabIndex = 10
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(10, 408)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 11
        '
        'HeightSpinBox
        '
        Me.HeightSpinBox.Location = New System.Drawing.Point(86, 408)
        Me.HeightSpinBox.Name = "HeightSpinBox"
        Me.HeightSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.HeightSpinBox.TabIndex = 12
        '
        'GapSpinBox
        '
        Me.GapSpinBox.Location = New System.Drawing.Point(162, 408)
        Me.GapSpinBox.Name = "GapSpinBox"
        Me.GapSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.GapSpinBox.TabIndex = 13
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(238, 408)
        Me.ShowGridCheckBox.Name = "ShowGridCheckBox"
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowGridCheckBox.TabIndex = 14
        Me.ShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'SnapCheckBox
        '
        Me.SnapCheckBox.Location = New System.Drawing.Point(394, 408)
        Me.SnapCheckBox.Name = "SnapCheckBox"
        Me.SnapCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.SnapCheckBox.TabIndex = 15
        Me.SnapCheckBox.UseVisualStyleBackColor = True
        '
        'OffsetSpinBox
        '
        Me.OffsetSpinBox.Location = New System.Drawing.Point(126, 436)
        Me.OffsetSpinBox.Name = "OffsetSpinBox"
        Me.OffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.OffsetSpinBox.TabIndex = 16
        '
        'OffsetLabel
        '
        Me.OffsetLabel.Location = New System.Drawing.Point(10, 436)
        Me.OffsetLabel.Name = "OffsetLabel"
        Me.OffsetLabel.Size = New System.Drawing.Size(110, 20)
        Me.OffsetLabel.TabIndex = 17
        '
        'SecondOffsetSpinBox
        '
        Me.SecondOffsetSpinBox.Location = New System.Drawing.Point(202, 436)
        Me.SecondOffsetSpinBox.Name = "SecondOffsetSpinBox"
        Me.SecondOffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.SecondOffsetSpinBox.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 464)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 19
        '
        'CountSpinBox
        '
        Me.CountSpinBox.Location = New System.Drawing.Point(126, 490)
        Me.CountSpinBox.Name = "CountSpinBox"
        Me.CountSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.CountSpinBox.TabIndex = 20
        '
        'CountLabel
        '
        Me.CountLabel.Location = New System.Drawing.Point(10, 490)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(110, 20)
        Me.CountLabel.TabIndex = 21
        '
        'FooterHeading
        '
        Me.FooterHeading.Location = New System.Drawing.Point(10, 10)
        Me.FooterHeading.Name = "FooterHeading"
        Me.FooterHeading.Size = New System.Drawing.Size(540, 24)
        Me.FooterHeading.TabIndex = 22
        '
        'FooterLabel
        '
        Me.FooterLabel.Location = New System.Drawing.Point(10, 518)
        Me.FooterLabel.Name = "FooterLabel"
        Me.FooterLabel.Size = New System.Drawing.Size(110, 20)
        Me.FooterLabel.TabIndex = 23
        '
        'FooterComboBox
        '
        Me.FooterComboBox.FormattingEnabled = True
        Me.FooterComboBox.Location = New System.Drawing.Point(126, 518)
        Me.FooterComboBox.Name = "FooterComboBox"
        Me.FooterComboBox.Size = New System.Drawing.Size(150, 22)
        Me.FooterComboBox.TabIndex = 24
        '
        'ScaleLabel
        '
        Me.ScaleLabel.Location = New System.Drawing.Point(10, 546)
        Me.ScaleLabel.Name = "ScaleLabel"
        Me.ScaleLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScaleLabel.TabIndex = 25
        '
        'ScaleComboBox
        '
        Me.ScaleComboBox.FormattingEnabled = True
        Me.ScaleComboBox.Location = New System.Drawing.Point(126, 546)
        Me.ScaleComboBox.Name = "ScaleComboBox"
        Me.ScaleComboBox.Size = New System.Drawing.Size(150, 22)
        Me.ScaleComboBox.TabIndex = 26
        '
        'ScaleUnitLabel
        '
        Me.ScaleUnitLabel.Location = New System.Drawing.Point(10, 574)
        Me.ScaleUnitLabel.Name = "ScaleUnitLabel"
        Me.ScaleUnitLabel.Size = New System.Drawing.Size(110, 20)
        Me.ScaleUnitLabel.TabIndex = 27
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.Location = New System.Drawing.Point(126, 574)
        Me.EnableCheckBox.Name = "EnableCheckBox"
        Me.EnableCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.EnableCheckBox.TabIndex = 28
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'StylePanel
        '
        Me.StylePanel.Controls.Add(Me.StyleSplitButton)
        Me.StylePanel.Controls.Add(Me.StyleLabel)
        Me.StylePanel.Location = New System.Drawing.Point(10, 10)
        Me.StylePanel.Name = "StylePanel"
        Me.StylePanel.Size = New System.Drawing.Size(226, 46)
        Me.StylePanel.TabIndex = 0
        '
        'StyleSplitButton
        '
        Me.StyleSplitButton.AnimationSpeed = 0
        Me.StyleSplitButton.Location = New System.Drawing.Point(126, 10)
        Me.StyleSplitButton.Name = "StyleSplitButton"
        Me.StyleSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.StyleSplitButton.TabIndex = 0
        Me.StyleSplitButton.UseVisualStyleBackColor = True
        '
        'StyleLabel
        '
        Me.StyleLabel.Location = New System.Drawing.Point(10, 10)
        Me.StyleLabel.Name = "StyleLabel"
        Me.StyleLabel.Size = New System.Drawing.Size(110, 20)
        Me.StyleLabel.TabIndex = 1
        '
        'GridPanel
        '
        Me.GridPanel.Controls.Add(Me.GridSplitButton)
        Me.GridPanel.Location = New System.Drawing.Point(10, 62)
        Me.GridPanel.Name = "GridPanel"
        Me.GridPanel.Size = New System.Drawing.Size(110, 46)
        Me.GridPanel.TabIndex = 1
        '
        'GridSplitButton
        '
        Me.GridSplitButton.AnimationSpeed = 0
        Me.GridSplitButton.Location = New System.Drawing.Point(10, 10)
        Me.GridSplitButton.Name = "GridSplitButton"
        Me.GridSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.GridSplitButton.TabIndex = 0
        Me.GridSplitButton.UseVisualStyleBackColor = True
        '
        'ModePanel
        '
        Me.ModePanel.Controls.Add(Me.ModeComboBox)
        Me.ModePanel.Controls.Add(Me.ModeLabel)
        Me.ModePanel.Controls.Add(Me.ModeSplitButton)
        Me.ModePanel.Location = New System.Drawing.Point(10, 114)
        Me.ModePanel.Name = "ModePanel"
        Me.ModePanel.Size = New System.Drawing.Size(382, 46)
        Me.ModePanel.TabIndex = 2
        '
        'ModeComboBox
        '
        Me.ModeComboBox.FormattingEnabled = True
        Me.ModeComboBox.Location = New System.Drawing.Point(126, 10)
        Me.ModeComboBox.Name = "ModeComboBox"
        Me.ModeComboBox.Size = New System.Drawing.Size(150, 22)
        Me.ModeComboBox.TabIndex = 0
        '
        'ModeLabel
        '
        Me.ModeLabel.Location = New System.Drawing.Point(10, 10)
        Me.ModeLabel.Name = "ModeLabel"
        Me.ModeLabel.Size = New System.Drawing.Size(110, 20)
        Me.ModeLabel.TabIndex = 1
        '
        'ModeSplitButton
        '
        Me.ModeSplitButton.AnimationSpeed = 0
        Me.ModeSplitButton.Location = New System.Drawing.Point(282, 10)
        Me.ModeSplitButton.Name = "ModeSplitButton"
        Me.ModeSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ModeSplitButton.TabIndex = 2
        Me.ModeSplitButton.UseVisualStyleBackColor = True
        '
        'NotesBorderPanel
        '
        Me.NotesBorderPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesBorderPanel.Controls.Add(Me.NotesHeading)
        Me.NotesBorderPanel.Location = New System.Drawing.Point(10, 166)
        Me.NotesBorderPanel.Name = "NotesBorderPanel"
        Me.NotesBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.NotesBorderPanel.Size = New System.Drawing.Size(320, 130)
        Me.NotesBorderPanel.TabIndex = 3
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
        'SidePanelOne
        '
        Me.SidePanelOne.Location = New System.Drawing.Point(10, 302)
        Me.SidePanelOne.Name = "SidePanelOne"
        Me.SidePanelOne.Size = New System.Drawing.Size(60, 30)
        Me.SidePanelOne.TabIndex = 4
        '
        'SidePanelTwo
        '
        Me.SidePanelTwo.Location = New System.Drawing.Point(10, 338)
        Me.SidePanelTwo.Name = "SidePanelTwo"
        Me.SidePanelTwo.Size = New System.Drawing.Size(60, 30)
        Me.SidePanelTwo.TabIndex = 5
        '
        'SidePanelThree
        '
        Me.SidePanelThree.Location = New System.Drawing.Point(10, 374)
        Me.SidePanelThree.Name = "SidePanelThree"
        Me.SidePanelThree.Size = New System.Drawing.Size(60, 30)
        Me.SidePanelThree.TabIndex = 6
        '
        'BorderDotFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1021, 672)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BorderDotFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.SidePanelThree.ResumeLayout(False)
        Me.SidePanelTwo.ResumeLayout(False)
        Me.SidePanelOne.ResumeLayout(False)
        Me.NotesBorderPanel.ResumeLayout(False)
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.ModePanel.ResumeLayout(False)
        CType(Me.CountSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondOffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridPanel.ResumeLayout(False)
        CType(Me.GapSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StylePanel.ResumeLayout(False)
        CType(Me.HeightSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettingsPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.ThicknessSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.TopBarPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TopBarPanel As GALVITRO2.PanelNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ThicknessSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ContentHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents SettingsPanel As GALVITRO2.PanelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents HeightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents StylePanel As GALVITRO2.PanelNC
    Friend WithEvents StyleSplitButton As GALVITRO2.SplitButton
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents GapSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents GridPanel As GALVITRO2.PanelNC
    Friend WithEvents GridSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SnapCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondOffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents CountSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CountLabel As GALVITRO2.LabelNC
    Friend WithEvents ModeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ModeLabel As GALVITRO2.LabelNC
    Friend WithEvents ModePanel As GALVITRO2.PanelNC
    Friend WithEvents ModeSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ScaleUnitLabel As GALVITRO2.LabelNC
    Friend WithEvents EnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents NotesBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents NotesHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents SidePanelOne As GALVITRO2.PanelNC
    Friend WithEvents SidePanelTwo As GALVITRO2.PanelNC
    Friend WithEvents SidePanelThree As GALVITRO2.PanelNC
End Class
