<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDTraceFrm2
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
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.MiddlePanel = New GALVITRO2.PanelNC()
        Me.TopLabel = New GALVITRO2.LabelNC()
        Me.TopCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.LeftSplitButton = New GALVITRO2.SplitButton()
        Me.LeftLabel = New GALVITRO2.LabelNC()
        Me.RightSplitButton = New GALVITRO2.SplitButton()
        Me.RightLabel = New GALVITRO2.LabelNC()
        Me.RightSpinBox = New GALVITRO2.SpinBoxNC()
        Me.RightCheckBox = New GALVITRO2.CheckBoxNC()
        Me.LeftSpinBox = New GALVITRO2.SpinBoxNC()
        Me.CenterSpinBox = New GALVITRO2.SpinBoxNC()
        Me.CenterPanel = New GALVITRO2.PanelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.FillPanel = New GALVITRO2.PanelNC()
        Me.FillSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FillLabel = New GALVITRO2.LabelNC()
        Me.FrameSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FrameLabel = New GALVITRO2.LabelNC()
        Me.FramePanel = New GALVITRO2.PanelNC()
        Me.FrameSplitButton = New GALVITRO2.SplitButton()
        Me.FrameSplitLabel = New GALVITRO2.LabelNC()
        Me.PlotSpinBox = New GALVITRO2.SpinBoxNC()
        Me.PlotCheckBox = New GALVITRO2.CheckBoxNC()
        Me.PlotSplitButton = New GALVITRO2.SplitButton()
        Me.PlotEnableCheckBox = New GALVITRO2.CheckBoxNC()
        Me.PlotSpinBoxAlt = New GALVITRO2.SpinBoxNC()
        Me.PlotHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.PlotLabel = New GALVITRO2.LabelNC()
        Me.PlotPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.LowerPanel = New GALVITRO2.PanelNC()
        Me.LowerRightPanel = New GALVITRO2.PanelNC()
        Me.LowerLabel = New GALVITRO2.LabelNC()
        Me.LowerHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.LineTypeComboBox = New GALVITRO2.ComboBoxNC()
        Me.LineWidthComboBox = New GALVITRO2.ComboBoxNC()
        Me.LineLabel = New GALVITRO2.LabelNC()
        Me.ColorComboBox = New GALVITRO2.ComboBoxNC()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.ShowGridCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowAxisCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ShowLegendCheckBox = New GALVITRO2.CheckBoxNC()
        Me.StyleComboBox = New GALVITRO2.ComboBoxNC()
        Me.StyleLabel = New GALVITRO2.LabelNC()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.NotesBlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.MiddlePanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        CType(Me.RightSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CenterSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CenterPanel.SuspendLayout()
        Me.FillPanel.SuspendLayout()
        CType(Me.FillSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrameSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FramePanel.SuspendLayout()
        CType(Me.PlotSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlotSpinBoxAlt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlotPanel.SuspendLayout()
        Me.LowerPanel.SuspendLayout()
        Me.LowerRightPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.NotesBlueBorderPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Controls.Add(Me.OkButton)
        Me.FormBackPanel.Controls.Add(Me.CancelButton)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.FormBackPanel.Size = New System.Drawing.Size(1001, 578)
        Me.FormBackPanel.TabIndex = 0
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TopPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MiddlePanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LeftPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RightSplitButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RightLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RightSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RightCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.CenterPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HeadingUnderline)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineTypeComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineWidthComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LineLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ColorComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ColorLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowGridCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowAxisCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowLegendCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.StyleComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.StyleLabel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.FillPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.FramePanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.PlotPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.LowerPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.NotesPanel)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.SplitterDistance = 458
        Me.MainSplitContainer.Size = New System.Drawing.Size(1001, 578)
        Me.MainSplitContainer.TabIndex = 0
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
        Me.TopPanel.Controls.Add(Me.TopLabel)
        Me.TopPanel.Controls.Add(Me.TopCheckBox)
        Me.TopPanel.Location = New System.Drawing.Point(10, 76)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(286, 42)
        Me.TopPanel.TabIndex = 1
        '
        'TopLabel
        '
        Me.TopLabel.Location = New System.Drawing.Point(10, 10)
        Me.TopLabel.Name = "TopLabel"
        Me.TopLabel.Size = New System.Drawing.Size(110, 20)
        Me.TopLabel.TabIndex = 0
        '
        'TopCheckBox
        '
        Me.TopCheckBox.Location = New System.Drawing.Point(126, 10)
        Me.TopCheckBox.Name = "TopCheckBox"
        Me.TopCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.TopCheckBox.TabIndex = 1
        Me.TopCheckBox.UseVisualStyleBackColor = True
        '
        'MiddlePanel
        '
        Me.MiddlePanel.Location = New System.Drawing.Point(10, 124)
        Me.MiddlePanel.Name = "MiddlePanel"
        Me.MiddlePanel.Size = New System.Drawing.Size(60, 30)
        Me.MiddlePanel.TabIndex = 2
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.LeftSplitButton)
        Me.LeftPanel.Controls.Add(Me.LeftLabel)
        Me.LeftPanel.Controls.Add(Me.LeftSpinBox)
        Me.LeftPanel.Location = New System.Drawing.Point(10, 160)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(302, 46)
        Me.LeftPanel.TabIndex = 3
        '
        'LeftSplitButton
        '
        Me.LeftSplitButton.AnimationSpeed = 0
        Me.LeftSplitButton.Location = New System.Drawing.Point(126, 10)
        Me.LeftSplitButton.Name = "LeftSplitButton"
        Me.LeftSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.LeftSplitButton.TabIndex = 0
        Me.LeftSplitButton.UseVisualStyleBackColor = True
        '
        'LeftLabel
        '
        Me.LeftLabel.Location = New System.Drawing.Point(10, 10)
        Me.LeftLabel.Name = "LeftLabel"
        Me.LeftLabel.Size = New System.Drawing.Size(110, 20)
        Me.LeftLabel.TabIndex = 1
        '
        'LeftSpinBox
        '
        Me.LeftSpinBox.Location = New System.Drawing.Point(222, 10)
        Me.LeftSpinBox.Name = "LeftSpinBox"
        Me.LeftSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.LeftSpinBox.TabIndex = 2
        '
        'RightSplitButton
        '
        Me.RightSplitButton.AnimationSpeed = 0
        Me.RightSplitButton.Location = New System.Drawing.Point(126, 212)
        Me.RightSplitButton.Name = "RightSplitButton"
        Me.RightSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.RightSplitButton.TabIndex = 4
        Me.RightSplitButton.UseVisualStyleBackColor = True
        '
        'RightLabel
        '
        Me.RightLabel.Location = New System.Drawing.Point(10, 212)
        Me.RightLabel.Name = "RightLabel"
        Me.RightLabel.Size = New System.Drawing.Size(110, 20)
        Me.RightLabel.TabIndex = 5
        '
        'RightSpinBox
        '
        Me.RightSpinBox.Location = New System.Drawing.Point(222, 212)
        Me.RightSpinBox.Name = "RightSpinBox"
        Me.RightSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.RightSpinBox.TabIndex = 6
        '
        'RightCheckBox
        '
        Me.RightCheckBox.Location = New System.Drawing.Point(298, 212)
        Me.RightCheckBox.Name = "RightCheckBox"
        Me.RightCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.RightCheckBox.TabIndex = 7
        Me.RightCheckBox.UseVisualStyleBackColor = True
        '
        'CenterPanel
        '
        Me.CenterPanel.Controls.Add(Me.CenterSpinBox)
        Me.CenterPanel.Location = New System.Drawing.Point(10, 244)
        Me.CenterPanel.Name = "CenterPanel"
        Me.CenterPanel.Size = New System.Drawing.Size(90, 42)
        Me.CenterPanel.TabIndex = 8
        '
        'CenterSpinBox
        '
        Me.CenterSpinBox.Location = New System.Drawing.Point(10, 10)
        Me.CenterSpinBox.Name = "CenterSpinBox"
        Me.CenterSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.CenterSpinBox.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 292)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 9
        '
        'HeadingUnderline
        '
        Me.HeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.HeadingUnderline.Name = "HeadingUnderline"
        Me.HeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline.TabIndex = 10
        '
        'LineTypeComboBox
        '
        Me.LineTypeComboBox.FormattingEnabled = True
        Me.LineTypeComboBox.Location = New System.Drawing.Point(126, 292)
        Me.LineTypeComboBox.Name = "LineTypeComboBox"
        Me.LineTypeComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LineTypeComboBox.TabIndex = 11
        '
        'LineWidthComboBox
        '
        Me.LineWidthComboBox.FormattingEnabled = True
        Me.LineWidthComboBox.Location = New System.Drawing.Point(282, 292)
        Me.LineWidthComboBox.Name = "LineWidthComboBox"
        Me.LineWidthComboBox.Size = New System.Drawing.Size(150, 22)
        Me.LineWidthComboBox.TabIndex = 12
        '
        'LineLabel
        '
        Me.LineLabel.Location = New System.Drawing.Point(10, 320)
        Me.LineLabel.Name = "LineLabel"
        Me.LineLabel.Size = New System.Drawing.Size(110, 20)
        Me.LineLabel.TabIndex = 13
        '
        'ColorComboBox
        '
        Me.ColorComboBox.FormattingEnabled = True
        Me.ColorComboBox.Location = New System.Drawing.Point(126, 346)
        Me.ColorComboBox.Name = "ColorComboBox"
        Me.ColorComboBox.Size = New System.Drawing.Size(150, 22)
        Me.ColorComboBox.TabIndex = 14
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(10, 346)
        Me.ColorLabel.Name = "ColorLabel"
        Me.ColorLabel.Size = New System.Drawing.Size(110, 20)
        Me.ColorLabel.TabIndex = 15
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(282, 346)
        Me.ShowGridCheckBox.Name = "ShowGridCheckBox"
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowGridCheckBox.TabIndex = 16
        Me.ShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'ShowAxisCheckBox
        '
        Me.ShowAxisCheckBox.Location = New System.Drawing.Point(10, 374)
        Me.ShowAxisCheckBox.Name = "ShowAxisCheckBox"
        Me.ShowAxisCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowAxisCheckBox.TabIndex = 17
        Me.ShowAxisCheckBox.UseVisualStyleBackColor = True
        '
        'ShowLegendCheckBox
        '
        Me.ShowLegendCheckBox.Location = New System.Drawing.Point(166, 374)
        Me.ShowLegendCheckBox.Name = "ShowLegendCheckBox"
        Me.ShowLegendCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ShowLegendCheckBox.TabIndex = 18
        Me.ShowLegendCheckBox.UseVisualStyleBackColor = True
        '
        'StyleComboBox
        '
        Me.StyleComboBox.FormattingEnabled = True
        Me.StyleComboBox.Location = New System.Drawing.Point(126, 402)
        Me.StyleComboBox.Name = "StyleComboBox"
        Me.StyleComboBox.Size = New System.Drawing.Size(150, 22)
        Me.StyleComboBox.TabIndex = 19
        '
        'StyleLabel
        '
        Me.StyleLabel.Location = New System.Drawing.Point(10, 402)
        Me.StyleLabel.Name = "StyleLabel"
        Me.StyleLabel.Size = New System.Drawing.Size(110, 20)
        Me.StyleLabel.TabIndex = 20
        '
        'FillPanel
        '
        Me.FillPanel.Controls.Add(Me.FillSpinBox)
        Me.FillPanel.Controls.Add(Me.FillLabel)
        Me.FillPanel.Location = New System.Drawing.Point(10, 10)
        Me.FillPanel.Name = "FillPanel"
        Me.FillPanel.Size = New System.Drawing.Size(206, 42)
        Me.FillPanel.TabIndex = 0
        '
        'FillSpinBox
        '
        Me.FillSpinBox.Location = New System.Drawing.Point(126, 10)
        Me.FillSpinBox.Name = "FillSpinBox"
        Me.FillSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.FillSpinBox.TabIndex = 0
        '
        'FillLabel
        '
        Me.FillLabel.Location = New System.Drawing.Point(10, 10)
        Me.FillLabel.Name = "FillLabel"
        Me.FillLabel.Size = New System.Drawing.Size(110, 20)
        Me.FillLabel.TabIndex = 1
        '
        'FramePanel
        '
        Me.FramePanel.Controls.Add(Me.FrameSpinBox)
        Me.FramePanel.Controls.Add(Me.FrameLabel)
        Me.FramePanel.Controls.Add(Me.FrameSplitButton)
        Me.FramePanel.Controls.Add(Me.FrameSplitLabel)
        Me.FramePanel.Location = New System.Drawing.Point(10, 58)
        Me.FramePanel.Name = "FramePanel"
        Me.FramePanel.Size = New System.Drawing.Size(302, 72)
        Me.FramePanel.TabIndex = 1
        '
        'FrameSpinBox
        '
        Me.FrameSpinBox.Location = New System.Drawing.Point(126, 10)
        Me.FrameSpinBox.Name = "FrameSpinBox"
        Me.FrameSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.FrameSpinBox.TabIndex = 0
        '
        'FrameLabel
        '
        Me.FrameLabel.Location = New System.Drawing.Point(10, 10)
        Me.FrameLabel.Name = "FrameLabel"
        Me.FrameLabel.Size = New System.Drawing.Size(110, 20)
        Me.FrameLabel.TabIndex = 1
        '
        'FrameSplitButton
        '
        Me.FrameSplitButton.AnimationSpeed = 0
        Me.FrameSplitButton.Location = New System.Drawing.Point(202, 10)
        Me.FrameSplitButton.Name = "FrameSplitButton"
        Me.FrameSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.FrameSplitButton.TabIndex = 2
        Me.FrameSplitButton.UseVisualStyleBackColor = True
        '
        'FrameSplitLabel
        '
        Me.FrameSplitLabel.Location = New System.Drawing.Point(10, 42)
        Me.FrameSplitLabel.Name = "FrameSplitLabel"
        Me.FrameSplitLabel.Size = New System.Drawing.Size(110, 20)
        Me.FrameSplitLabel.TabIndex = 3
        '
        'PlotPanel
        '
        Me.PlotPanel.Controls.Add(Me.PlotSpinBox)
        Me.PlotPanel.Controls.Add(Me.PlotCheckBox)
        Me.PlotPanel.Controls.Add(Me.PlotSplitButton)
        Me.PlotPanel.Controls.Add(Me.PlotEnableCheckBox)
        Me.PlotPanel.Controls.Add(Me.PlotSpinBoxAlt)
        Me.PlotPanel.Controls.Add(Me.PlotHeadingUnderline)
        Me.PlotPanel.Controls.Add(Me.PlotLabel)
        Me.PlotPanel.Location = New System.Drawing.Point(10, 136)
        Me.PlotPanel.Name = "PlotPanel"
        Me.PlotPanel.Size = New System.Drawing.Size(458, 104)
        Me.PlotPanel.TabIndex = 2
        '
        'PlotSpinBox
        '
        Me.PlotSpinBox.Location = New System.Drawing.Point(126, 40)
        Me.PlotSpinBox.Name = "PlotSpinBox"
        Me.PlotSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.PlotSpinBox.TabIndex = 0
        '
        'PlotCheckBox
        '
        Me.PlotCheckBox.Location = New System.Drawing.Point(202, 40)
        Me.PlotCheckBox.Name = "PlotCheckBox"
        Me.PlotCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.PlotCheckBox.TabIndex = 1
        Me.PlotCheckBox.UseVisualStyleBackColor = True
        '
        'PlotSplitButton
        '
        Me.PlotSplitButton.AnimationSpeed = 0
        Me.PlotSplitButton.Location = New System.Drawing.Point(358, 40)
        Me.PlotSplitButton.Name = "PlotSplitButton"
        Me.PlotSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.PlotSplitButton.TabIndex = 2
        Me.PlotSplitButton.UseVisualStyleBackColor = True
        '
        'PlotEnableCheckBox
        '
        Me.PlotEnableCheckBox.Location = New System.Drawing.Point(10, 72)
        Me.PlotEnableCheckBox.Name = "PlotEnableCheckBox"
        Me.PlotEnableCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.PlotEnableCheckBox.TabIndex = 3
        Me.PlotEnableCheckBox.UseVisualStyleBackColor = True
        '
        'PlotSpinBoxAlt
        '
        Me.PlotSpinBoxAlt.Location = New System.Drawing.Point(166, 72)
        Me.PlotSpinBoxAlt.Name = "PlotSpinBoxAlt"
        Me.PlotSpinBoxAlt.Size = New System.Drawing.Size(70, 22)
        Me.PlotSpinBoxAlt.TabIndex = 4
        '
        'PlotHeadingUnderline
        '
        Me.PlotHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.PlotHeadingUnderline.Name = "PlotHeadingUnderline"
        Me.PlotHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.PlotHeadingUnderline.TabIndex = 5
        '
        'PlotLabel
        '
        Me.PlotLabel.Location = New System.Drawing.Point(10, 40)
        Me.PlotLabel.Name = "PlotLabel"
        Me.PlotLabel.Size = New System.Drawing.Size(110, 20)
        Me.PlotLabel.TabIndex = 6
        '
        'LowerPanel
        '
        Me.LowerPanel.Controls.Add(Me.LowerRightPanel)
        Me.LowerPanel.Controls.Add(Me.LowerLabel)
        Me.LowerPanel.Controls.Add(Me.LowerHeadingUnderline)
        Me.LowerPanel.Location = New System.Drawing.Point(10, 246)
        Me.LowerPanel.Name = "LowerPanel"
        Me.LowerPanel.Size = New System.Drawing.Size(130, 106)
        Me.LowerPanel.TabIndex = 3
        '
        'LowerRightPanel
        '
        Me.LowerRightPanel.Location = New System.Drawing.Point(10, 40)
        Me.LowerRightPanel.Name = "LowerRightPanel"
        Me.LowerRightPanel.Size = New System.Drawing.Size(60, 30)
        Me.LowerRightPanel.TabIndex = 0
        '
        'LowerLabel
        '
        Me.LowerLabel.Location = New System.Drawing.Point(10, 76)
        Me.LowerLabel.Name = "LowerLabel"
        Me.LowerLabel.Size = New System.Drawing.Size(110, 20)
        Me.LowerLabel.TabIndex = 1
        '
        'LowerHeadingUnderline
        '
        Me.LowerHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.LowerHeadingUnderline.Name = "LowerHeadingUnderline"
        Me.LowerHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.LowerHeadingUnderline.TabIndex = 2
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.NotesBlueBorderPanel)
        Me.NotesPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel.Location = New System.Drawing.Point(10, 358)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Size = New System.Drawing.Size(320, 136)
        Me.NotesPanel.TabIndex = 4
        '
        'NotesBlueBorderPanel
        '
        Me.NotesBlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.NotesBlueBorderPanel.Name = "NotesBlueBorderPanel"
        Me.NotesBlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.NotesBlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.NotesBlueBorderPanel.TabIndex = 0
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 46)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(795, 542)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 1
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(891, 542)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'BorderDTraceFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1001, 578)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BorderDTraceFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.NotesPanel.ResumeLayout(False)
        Me.NotesBlueBorderPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.LowerRightPanel.ResumeLayout(False)
        Me.LowerPanel.ResumeLayout(False)
        Me.PlotPanel.ResumeLayout(False)
        CType(Me.PlotSpinBoxAlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlotSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FramePanel.ResumeLayout(False)
        CType(Me.FrameSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FillSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FillPanel.ResumeLayout(False)
        Me.CenterPanel.ResumeLayout(False)
        CType(Me.CenterSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LeftPanel.ResumeLayout(False)
        Me.MiddlePanel.ResumeLayout(False)
        Me.TopPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC
    Friend WithEvents TopLabel As GALVITRO2.LabelNC
    Friend WithEvents TopCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents LeftSplitButton As GALVITRO2.SplitButton
    Friend WithEvents LeftLabel As GALVITRO2.LabelNC
    Friend WithEvents RightSplitButton As GALVITRO2.SplitButton
    Friend WithEvents RightLabel As GALVITRO2.LabelNC
    Friend WithEvents RightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents RightCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LeftSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CenterSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CenterPanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents FrameSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FrameLabel As GALVITRO2.LabelNC
    Friend WithEvents FramePanel As GALVITRO2.PanelNC
    Friend WithEvents FrameSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FrameSplitLabel As GALVITRO2.LabelNC
    Friend WithEvents PlotSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PlotCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PlotSplitButton As GALVITRO2.SplitButton
    Friend WithEvents PlotEnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PlotSpinBoxAlt As GALVITRO2.SpinBoxNC
    Friend WithEvents PlotHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents PlotLabel As GALVITRO2.LabelNC
    Friend WithEvents PlotPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents LowerPanel As GALVITRO2.PanelNC
    Friend WithEvents LowerRightPanel As GALVITRO2.PanelNC
    Friend WithEvents LowerLabel As GALVITRO2.LabelNC
    Friend WithEvents LowerHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents LineTypeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineWidthComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowAxisCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowLegendCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents StyleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents NotesBlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
