<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineDefaultStyleFrm2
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
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PreviewBackPanel = New GALVITRO2.PanelFormBack()
        Me.PreviewBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.WidthLabel = New GALVITRO2.LabelNC()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.PatternLabel = New GALVITRO2.LabelNC()
        Me.OptionsBackPanel = New GALVITRO2.PanelFormBack()
        Me.FillPanel = New GALVITRO2.PanelNC()
        Me.FillSplitButton = New GALVITRO2.SplitButton()
        Me.FillLabel = New GALVITRO2.LabelNC()
        Me.StartCapDropDown = New GALVITRO2.DropDownButton()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.ArrowsLabel = New GALVITRO2.LabelNC()
        Me.AddEndsLabel = New GALVITRO2.LabelNC()
        Me.AddEndsBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SamplePictureBox = New GALVITRO2.PictureBoxNC()
        Me.SampleBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.PreviewPictureBox = New GALVITRO2.PictureBoxNC()
        Me.PatternDropDown = New GALVITRO2.DropDownButton()
        Me.EndArrowDropDown = New GALVITRO2.DropDownButton()
        Me.BeginArrowDropDown = New GALVITRO2.DropDownButton()
        Me.EndArrowLabel = New GALVITRO2.LabelNC()
        Me.BeginArrowLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpinBox = New GALVITRO2.SpinBoxNC()
        Me.AddToStartLabel = New GALVITRO2.LabelNC()
        Me.AddToStartSpinBox = New GALVITRO2.SpinBoxNC()
        Me.AddToEndLabel = New GALVITRO2.LabelNC()
        Me.AddToEndSpinBox = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderlinePanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ArrowsPanel = New GALVITRO2.PanelNC()
        Me.AddEndsPanel = New GALVITRO2.PanelNC()
        Me.SectionLabel = New GALVITRO2.LabelNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.AddEndsCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ArrowsCheckBox = New GALVITRO2.CheckBoxNC()
        Me.WidthCheckBox = New GALVITRO2.CheckBoxNC()
        Me.TransparencyCheckBox = New GALVITRO2.CheckBoxNC()
        Me.FillCheckBox = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxLabel = New GALVITRO2.LabelNC()
        Me.WidthPanel = New GALVITRO2.PanelNC()
        Me.TransparencyPanel = New GALVITRO2.PanelNC()
        Me.ArrowsSubPanel = New GALVITRO2.PanelNC()
        Me.FillHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.PatternPanel = New GALVITRO2.PanelNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.SpacerPanel = New GALVITRO2.PanelNC()
        Me.ArrowsHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.FillRadioButton = New GALVITRO2.RadioButtonNC()
        Me.GradientRadioButton = New GALVITRO2.RadioButtonNC()
        Me.FillOptionsPanel = New GALVITRO2.PanelNC()
        Me.PatternRadioButton = New GALVITRO2.RadioButtonNC()
        Me.RadioLabel = New GALVITRO2.LabelNC()
        Me.PreviewBackPanel.SuspendLayout()
        Me.PreviewBorderPanel.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsBackPanel.SuspendLayout()
        Me.FillPanel.SuspendLayout()
        Me.AddEndsBorderPanel.SuspendLayout()
        Me.SampleBorderPanel.SuspendLayout()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddToStartSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddToEndSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeadingUnderlinePanel.SuspendLayout()
        Me.ArrowsPanel.SuspendLayout()
        Me.AddEndsPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.WidthPanel.SuspendLayout()
        Me.TransparencyPanel.SuspendLayout()
        Me.ArrowsSubPanel.SuspendLayout()
        Me.PatternPanel.SuspendLayout()
        Me.ColorPanel.SuspendLayout()
        Me.SpacerPanel.SuspendLayout()
        Me.FillOptionsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviewBackPanel
        '
        Me.PreviewBackPanel.Controls.Add(Me.PreviewBorderPanel)
        Me.PreviewBackPanel.Controls.Add(Me.OkButton)
        Me.PreviewBackPanel.Controls.Add(Me.CancelButton)
        Me.PreviewBackPanel.Controls.Add(Me.ResetButton)
        Me.PreviewBackPanel.Controls.Add(Me.ApplyButton)
        Me.PreviewBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewBackPanel.Name = "PreviewBackPanel"
        Me.PreviewBackPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.PreviewBackPanel.Size = New System.Drawing.Size(580, 900)
        Me.PreviewBackPanel.TabIndex = 0
        '
        'PreviewBorderPanel
        '
        Me.PreviewBorderPanel.BackColor = System.Drawing.Color.White
        Me.PreviewBorderPanel.Controls.Add(Me.FillPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.StartCapDropDown)
        Me.PreviewBorderPanel.Controls.Add(Me.SampleBorderPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.PreviewPictureBox)
        Me.PreviewBorderPanel.Controls.Add(Me.EndArrowDropDown)
        Me.PreviewBorderPanel.Controls.Add(Me.BeginArrowDropDown)
        Me.PreviewBorderPanel.Controls.Add(Me.EndArrowLabel)
        Me.PreviewBorderPanel.Controls.Add(Me.BeginArrowLabel)
        Me.PreviewBorderPanel.Controls.Add(Me.AddToStartLabel)
        Me.PreviewBorderPanel.Controls.Add(Me.AddToStartSpinBox)
        Me.PreviewBorderPanel.Controls.Add(Me.AddToEndLabel)
        Me.PreviewBorderPanel.Controls.Add(Me.AddToEndSpinBox)
        Me.PreviewBorderPanel.Controls.Add(Me.HeadingUnderlinePanel)
        Me.PreviewBorderPanel.Controls.Add(Me.ArrowsPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.AddEndsPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.SectionLabel)
        Me.PreviewBorderPanel.Controls.Add(Me.OptionsPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.CheckBoxLabel)
        Me.PreviewBorderPanel.Controls.Add(Me.WidthPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.TransparencyPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.PatternPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.ColorPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.SpacerPanel)
        Me.PreviewBorderPanel.Controls.Add(Me.GradientRadioButton)
        Me.PreviewBorderPanel.Controls.Add(Me.RadioLabel)
        Me.PreviewBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewBorderPanel.Name = "PreviewBorderPanel"
        Me.PreviewBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.PreviewBorderPanel.Size = New System.Drawing.Size(580, 900)
        Me.PreviewBorderPanel.TabIndex = 0
        '
        'FillPanel
        '
        Me.FillPanel.Controls.Add(Me.FillSplitButton)
        Me.FillPanel.Controls.Add(Me.FillLabel)
        Me.FillPanel.Controls.Add(Me.FillCheckBox)
        Me.FillPanel.Controls.Add(Me.FillRadioButton)
        Me.FillPanel.Location = New System.Drawing.Point(10, 10)
        Me.FillPanel.Name = "FillPanel"
        Me.FillPanel.Size = New System.Drawing.Size(538, 46)
        Me.FillPanel.TabIndex = 0
        '
        'FillSplitButton
        '
        Me.FillSplitButton.AnimationSpeed = 0
        Me.FillSplitButton.Location = New System.Drawing.Point(126, 10)
        Me.FillSplitButton.Name = "FillSplitButton"
        Me.FillSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.FillSplitButton.TabIndex = 0
        Me.FillSplitButton.UseVisualStyleBackColor = True
        '
        'FillLabel
        '
        Me.FillLabel.Location = New System.Drawing.Point(10, 10)
        Me.FillLabel.Name = "FillLabel"
        Me.FillLabel.Size = New System.Drawing.Size(110, 20)
        Me.FillLabel.TabIndex = 1
        '
        'FillCheckBox
        '
        Me.FillCheckBox.Location = New System.Drawing.Point(222, 10)
        Me.FillCheckBox.Name = "FillCheckBox"
        Me.FillCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.FillCheckBox.TabIndex = 2
        Me.FillCheckBox.UseVisualStyleBackColor = True
        '
        'FillRadioButton
        '
        Me.FillRadioButton.Location = New System.Drawing.Point(378, 10)
        Me.FillRadioButton.Name = "FillRadioButton"
        Me.FillRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.FillRadioButton.TabIndex = 3
        Me.FillRadioButton.UseVisualStyleBackColor = True
        '
        'StartCapDropDown
        '
        Me.StartCapDropDown.AnimationSpeed = 0
        Me.StartCapDropDown.Location = New System.Drawing.Point(10, 62)
        Me.StartCapDropDown.Name = "StartCapDropDown"
        Me.StartCapDropDown.Size = New System.Drawing.Size(90, 26)
        Me.StartCapDropDown.TabIndex = 1
        Me.StartCapDropDown.UseVisualStyleBackColor = True
        '
        'SampleBorderPanel
        '
        Me.SampleBorderPanel.Controls.Add(Me.SamplePictureBox)
        Me.SampleBorderPanel.Location = New System.Drawing.Point(10, 94)
        Me.SampleBorderPanel.Name = "SampleBorderPanel"
        Me.SampleBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SampleBorderPanel.Size = New System.Drawing.Size(80, 60)
        Me.SampleBorderPanel.TabIndex = 2
        '
        'SamplePictureBox
        '
        Me.SamplePictureBox.Location = New System.Drawing.Point(10, 10)
        Me.SamplePictureBox.Name = "SamplePictureBox"
        Me.SamplePictureBox.Size = New System.Drawing.Size(60, 40)
        Me.SamplePictureBox.TabIndex = 0
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.Location = New System.Drawing.Point(10, 160)
        Me.PreviewPictureBox.Name = "PreviewPictureBox"
        Me.PreviewPictureBox.Size = New System.Drawing.Size(60, 40)
        Me.PreviewPictureBox.TabIndex = 3
        '
        'EndArrowDropDown
        '
        Me.EndArrowDropDown.AnimationSpeed = 0
        Me.EndArrowDropDown.Location = New System.Drawing.Point(76, 160)
        Me.EndArrowDropDown.Name = "EndArrowDropDown"
        Me.EndArrowDropDown.Size = New System.Drawing.Size(90, 26)
        Me.EndArrowDropDown.TabIndex = 4
        Me.EndArrowDropDown.UseVisualStyleBackColor = True
        '
        'BeginArrowDropDown
        '
        Me.BeginArrowDropDown.AnimationSpeed = 0
        Me.BeginArrowDropDown.Location = New System.Drawing.Point(172, 160)
        Me.BeginArrowDropDown.Name = "BeginArrowDropDown"
        Me.BeginArrowDropDown.Size = New System.Drawing.Size(90, 26)
        Me.BeginArrowDropDown.TabIndex = 5
        Me.BeginArrowDropDown.UseVisualStyleBackColor = True
        '
        'EndArrowLabel
        '
        Me.EndArrowLabel.Location = New System.Drawing.Point(10, 206)
        Me.EndArrowLabel.Name = "EndArrowLabel"
        Me.EndArrowLabel.Size = New System.Drawing.Size(110, 20)
        Me.EndArrowLabel.TabIndex = 6
        '
        'BeginArrowLabel
        '
        Me.BeginArrowLabel.Location = New System.Drawing.Point(10, 232)
        Me.BeginArrowLabel.Name = "BeginArrowLabel"
        Me.BeginArrowLabel.Size = New System.Drawing.Size(110, 20)
        Me.BeginArrowLabel.TabIndex = 7
        '
        'AddToStartLabel
        '
        Me.AddToStartLabel.Location = New System.Drawing.Point(10, 258)
        Me.AddToStartLabel.Name = "AddToStartLabel"
        Me.AddToStartLabel.Size = New System.Drawing.Size(110, 20)
        Me.AddToStartLabel.TabIndex = 8
        '
        'AddToStartSpinBox
        '
        Me.AddToStartSpinBox.Location = New System.Drawing.Point(126, 258)
        Me.AddToStartSpinBox.Name = "AddToStartSpinBox"
        Me.AddToStartSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.AddToStartSpinBox.TabIndex = 9
        '
        'AddToEndLabel
        '
        Me.AddToEndLabel.Location = New System.Drawing.Point(10, 286)
        Me.AddToEndLabel.Name = "AddToEndLabel"
        Me.AddToEndLabel.Size = New System.Drawing.Size(110, 20)
        Me.AddToEndLabel.TabIndex = 10
        '
        'AddToEndSpinBox
        '
        Me.AddToEndSpinBox.Location = New System.Drawing.Point(126, 286)
        Me.AddToEndSpinBox.Name = "AddToEndSpinBox"
        Me.AddToEndSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.AddToEndSpinBox.TabIndex = 11
        '
        'HeadingUnderlinePanel
        '
        Me.HeadingUnderlinePanel.Controls.Add(Me.FillHeadingUnderline)
        Me.HeadingUnderlinePanel.Controls.Add(Me.ArrowsHeadingUnderline)
        Me.HeadingUnderlinePanel.Location = New System.Drawing.Point(10, 314)
        Me.HeadingUnderlinePanel.Name = "HeadingUnderlinePanel"
        Me.HeadingUnderlinePanel.Size = New System.Drawing.Size(60, 80)
        Me.HeadingUnderlinePanel.TabIndex = 12
        '
        'FillHeadingUnderline
        '
        Me.FillHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.FillHeadingUnderline.Name = "FillHeadingUnderline"
        Me.FillHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.FillHeadingUnderline.TabIndex = 0
        '
        'ArrowsHeadingUnderline
        '
        Me.ArrowsHeadingUnderline.Location = New System.Drawing.Point(10, 40)
        Me.ArrowsHeadingUnderline.Name = "ArrowsHeadingUnderline"
        Me.ArrowsHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.ArrowsHeadingUnderline.TabIndex = 1
        '
        'ArrowsPanel
        '
        Me.ArrowsPanel.Controls.Add(Me.ArrowsLabel)
        Me.ArrowsPanel.Controls.Add(Me.ArrowsCheckBox)
        Me.ArrowsPanel.Controls.Add(Me.ArrowsSubPanel)
        Me.ArrowsPanel.Location = New System.Drawing.Point(10, 400)
        Me.ArrowsPanel.Name = "ArrowsPanel"
        Me.ArrowsPanel.Size = New System.Drawing.Size(286, 84)
        Me.ArrowsPanel.TabIndex = 13
        '
        'ArrowsLabel
        '
        Me.ArrowsLabel.Location = New System.Drawing.Point(10, 10)
        Me.ArrowsLabel.Name = "ArrowsLabel"
        Me.ArrowsLabel.Size = New System.Drawing.Size(110, 20)
        Me.ArrowsLabel.TabIndex = 0
        '
        'ArrowsCheckBox
        '
        Me.ArrowsCheckBox.Location = New System.Drawing.Point(126, 10)
        Me.ArrowsCheckBox.Name = "ArrowsCheckBox"
        Me.ArrowsCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ArrowsCheckBox.TabIndex = 1
        Me.ArrowsCheckBox.UseVisualStyleBackColor = True
        '
        'ArrowsSubPanel
        '
        Me.ArrowsSubPanel.Location = New System.Drawing.Point(10, 38)
        Me.ArrowsSubPanel.Name = "ArrowsSubPanel"
        Me.ArrowsSubPanel.Size = New System.Drawing.Size(60, 30)
        Me.ArrowsSubPanel.TabIndex = 2
        '
        'AddEndsPanel
        '
        Me.AddEndsPanel.Controls.Add(Me.AddEndsBorderPanel)
        Me.AddEndsPanel.Location = New System.Drawing.Point(10, 490)
        Me.AddEndsPanel.Name = "AddEndsPanel"
        Me.AddEndsPanel.Size = New System.Drawing.Size(306, 68)
        Me.AddEndsPanel.TabIndex = 14
        '
        'AddEndsBorderPanel
        '
        Me.AddEndsBorderPanel.Controls.Add(Me.AddEndsLabel)
        Me.AddEndsBorderPanel.Controls.Add(Me.AddEndsCheckBox)
        Me.AddEndsBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.AddEndsBorderPanel.Name = "AddEndsBorderPanel"
        Me.AddEndsBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.AddEndsBorderPanel.Size = New System.Drawing.Size(286, 42)
        Me.AddEndsBorderPanel.TabIndex = 0
        '
        'AddEndsLabel
        '
        Me.AddEndsLabel.Location = New System.Drawing.Point(10, 10)
        Me.AddEndsLabel.Name = "AddEndsLabel"
        Me.AddEndsLabel.Size = New System.Drawing.Size(110, 20)
        Me.AddEndsLabel.TabIndex = 0
        '
        'AddEndsCheckBox
        '
        Me.AddEndsCheckBox.Location = New System.Drawing.Point(126, 10)
        Me.AddEndsCheckBox.Name = "AddEndsCheckBox"
        Me.AddEndsCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.AddEndsCheckBox.TabIndex = 1
        Me.AddEndsCheckBox.UseVisualStyleBackColor = True
        '
        'SectionLabel
        '
        Me.SectionLabel.Location = New System.Drawing.Point(10, 564)
        Me.SectionLabel.Name = "SectionLabel"
        Me.SectionLabel.Size = New System.Drawing.Size(110, 20)
        Me.SectionLabel.TabIndex = 15
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.OptionsBackPanel)
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 590)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(100, 82)
        Me.OptionsPanel.TabIndex = 16
        '
        'OptionsBackPanel
        '
        Me.OptionsBackPanel.Controls.Add(Me.FillOptionsPanel)
        Me.OptionsBackPanel.Dock = System.Windows.Forms.DockStyle.None
        Me.OptionsBackPanel.Location = New System.Drawing.Point(10, 10)
        Me.OptionsBackPanel.Name = "OptionsBackPanel"
        Me.OptionsBackPanel.Size = New System.Drawing.Size(80, 56)
        Me.OptionsBackPanel.TabIndex = 0
        '
        'FillOptionsPanel
        '
        Me.FillOptionsPanel.Location = New System.Drawing.Point(10, 10)
        Me.FillOptionsPanel.Name = "FillOptionsPanel"
        Me.FillOptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.FillOptionsPanel.TabIndex = 0
        '
        'CheckBoxLabel
        '
        Me.CheckBoxLabel.Location = New System.Drawing.Point(10, 678)
        Me.CheckBoxLabel.Name = "CheckBoxLabel"
        Me.CheckBoxLabel.Size = New System.Drawing.Size(110, 20)
        Me.CheckBoxLabel.TabIndex = 17
        '
        'WidthPanel
        '
        Me.WidthPanel.Controls.Add(Me.WidthSpinBox)
        Me.WidthPanel.Controls.Add(Me.WidthLabel)
        Me.WidthPanel.Controls.Add(Me.WidthCheckBox)
        Me.WidthPanel.Location = New System.Drawing.Point(10, 704)
        Me.WidthPanel.Name = "WidthPanel"
        Me.WidthPanel.Size = New System.Drawing.Size(362, 42)
        Me.WidthPanel.TabIndex = 18
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(126, 10)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 0
        '
        'WidthLabel
        '
        Me.WidthLabel.Location = New System.Drawing.Point(10, 10)
        Me.WidthLabel.Name = "WidthLabel"
        Me.WidthLabel.Size = New System.Drawing.Size(110, 20)
        Me.WidthLabel.TabIndex = 1
        '
        'WidthCheckBox
        '
        Me.WidthCheckBox.Location = New System.Drawing.Point(202, 10)
        Me.WidthCheckBox.Name = "WidthCheckBox"
        Me.WidthCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.WidthCheckBox.TabIndex = 2
        Me.WidthCheckBox.UseVisualStyleBackColor = True
        '
        'TransparencyPanel
        '
        Me.TransparencyPanel.Controls.Add(Me.TransparencyLabel)
        Me.TransparencyPanel.Controls.Add(Me.TransparencySpinBox)
        Me.TransparencyPanel.Controls.Add(Me.TransparencyCheckBox)
        Me.TransparencyPanel.Location = New System.Drawing.Point(10, 752)
        Me.TransparencyPanel.Name = "TransparencyPanel"
        Me.TransparencyPanel.Size = New System.Drawing.Size(362, 42)
        Me.TransparencyPanel.TabIndex = 19
        '
        'TransparencyLabel
        '
        Me.TransparencyLabel.Location = New System.Drawing.Point(10, 10)
        Me.TransparencyLabel.Name = "TransparencyLabel"
        Me.TransparencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.TransparencyLabel.TabIndex = 0
        '
        'TransparencySpinBox
        '
        Me.TransparencySpinBox.Location = New System.Drawing.Point(126, 10)
        Me.TransparencySpinBox.Name = "TransparencySpinBox"
        Me.TransparencySpinBox.Size = New System.Drawing.Size(70, 22)
        Me.TransparencySpinBox.TabIndex = 1
        '
        'TransparencyCheckBox
        '
        Me.TransparencyCheckBox.Location = New System.Drawing.Point(202, 10)
        Me.TransparencyCheckBox.Name = "TransparencyCheckBox"
        Me.TransparencyCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.TransparencyCheckBox.TabIndex = 2
        Me.TransparencyCheckBox.UseVisualStyleBackColor = True
        '
        'PatternPanel
        '
        Me.PatternPanel.Controls.Add(Me.PatternLabel)
        Me.PatternPanel.Controls.Add(Me.PatternDropDown)
        Me.PatternPanel.Controls.Add(Me.PatternRadioButton)
        Me.PatternPanel.Location = New System.Drawing.Point(10, 800)
        Me.PatternPanel.Name = "PatternPanel"
        Me.PatternPanel.Size = New System.Drawing.Size(382, 46)
        Me.PatternPanel.TabIndex = 20
        '
        'PatternLabel
        '
        Me.PatternLabel.Location = New System.Drawing.Point(10, 10)
        Me.PatternLabel.Name = "PatternLabel"
        Me.PatternLabel.Size = New System.Drawing.Size(110, 20)
        Me.PatternLabel.TabIndex = 0
        '
        'PatternDropDown
        '
        Me.PatternDropDown.AnimationSpeed = 0
        Me.PatternDropDown.Location = New System.Drawing.Point(282, 10)
        Me.PatternDropDown.Name = "PatternDropDown"
        Me.PatternDropDown.Size = New System.Drawing.Size(90, 26)
        Me.PatternDropDown.TabIndex = 1
        Me.PatternDropDown.UseVisualStyleBackColor = True
        '
        'PatternRadioButton
        '
        Me.PatternRadioButton.Location = New System.Drawing.Point(126, 10)
        Me.PatternRadioButton.Name = "PatternRadioButton"
        Me.PatternRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.PatternRadioButton.TabIndex = 2
        Me.PatternRadioButton.UseVisualStyleBackColor = True
        '
        'ColorPanel
        '
        Me.ColorPanel.Location = New System.Drawing.Point(10, 852)
        Me.ColorPanel.Name = "ColorPanel"
        Me.ColorPanel.Size = New System.Drawing.Size(60, 30)
        Me.ColorPanel.TabIndex = 21
        '
        'SpacerPanel
        '
        Me.SpacerPanel.Location = New System.Drawing.Point(10, 888)
        Me.SpacerPanel.Name = "SpacerPanel"
        Me.SpacerPanel.Size = New System.Drawing.Size(60, 30)
        Me.SpacerPanel.TabIndex = 22
        '
        'GradientRadioButton
        '
        Me.GradientRadioButton.Location = New System.Drawing.Point(10, 924)
        Me.GradientRadioButton.Name = "GradientRadioButton"
        Me.GradientRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.GradientRadioButton.TabIndex = 23
        Me.GradientRadioButton.UseVisualStyleBackColor = True
        '
        'RadioLabel
        '
        Me.RadioLabel.Location = New System.Drawing.Point(10, 952)
        Me.RadioLabel.Name = "RadioLabel"
        Me.RadioLabel.Size = New System.Drawing.Size(110, 20)
        Me.RadioLabel.TabIndex = 24
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(182, 864)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 1
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(278, 864)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Location = New System.Drawing.Point(374, 864)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 3
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(470, 864)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 4
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'LineDefaultStyleFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(580, 900)
        Me.Controls.Add(Me.PreviewBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LineDefaultStyleFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FillOptionsPanel.ResumeLayout(False)
        Me.SpacerPanel.ResumeLayout(False)
        Me.ColorPanel.ResumeLayout(False)
        Me.PatternPanel.ResumeLayout(False)
        Me.ArrowsSubPanel.ResumeLayout(False)
        Me.TransparencyPanel.ResumeLayout(False)
        Me.WidthPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.AddEndsPanel.ResumeLayout(False)
        Me.ArrowsPanel.ResumeLayout(False)
        Me.HeadingUnderlinePanel.ResumeLayout(False)
        CType(Me.AddToEndSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddToStartSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SampleBorderPanel.ResumeLayout(False)
        Me.AddEndsBorderPanel.ResumeLayout(False)
        Me.FillPanel.ResumeLayout(False)
        Me.OptionsBackPanel.ResumeLayout(False)
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewBorderPanel.ResumeLayout(False)
        Me.PreviewBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PreviewBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents PreviewBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents PatternLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionsBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents StartCapDropDown As GALVITRO2.DropDownButton
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents ArrowsLabel As GALVITRO2.LabelNC
    Friend WithEvents AddEndsLabel As GALVITRO2.LabelNC
    Friend WithEvents AddEndsBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SamplePictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents SampleBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents PatternDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents BeginArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents BeginArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents AddToStartLabel As GALVITRO2.LabelNC
    Friend WithEvents AddToStartSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents AddToEndLabel As GALVITRO2.LabelNC
    Friend WithEvents AddToEndSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderlinePanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ArrowsPanel As GALVITRO2.PanelNC
    Friend WithEvents AddEndsPanel As GALVITRO2.PanelNC
    Friend WithEvents SectionLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents AddEndsCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ArrowsCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents WidthCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TransparencyCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents FillCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthPanel As GALVITRO2.PanelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowsSubPanel As GALVITRO2.PanelNC
    Friend WithEvents FillHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents PatternPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents SpacerPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowsHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents FillRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents GradientRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents FillOptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PatternRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioLabel As GALVITRO2.LabelNC
End Class
