<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineDetailFrm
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.StyleSplitButton = New GALVITRO2.SplitButton()
        Me.StyleHeading = New GALVITRO2.HeadingLine()
        Me.ColorRadioOne = New GALVITRO2.RadioButtonNC()
        Me.ColorRadioTwo = New GALVITRO2.RadioButtonNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.WidthHeading = New GALVITRO2.HeadingLine()
        Me.WidthRadioOne = New GALVITRO2.RadioButtonNC()
        Me.WidthRadioTwo = New GALVITRO2.RadioButtonNC()
        Me.WidthPanel = New GALVITRO2.PanelNC()
        Me.ArrowHeading = New GALVITRO2.HeadingLine()
        Me.ArrowRadioOne = New GALVITRO2.RadioButtonNC()
        Me.ArrowRadioTwo = New GALVITRO2.RadioButtonNC()
        Me.ArrowRadioThree = New GALVITRO2.RadioButtonNC()
        Me.ArrowSplitButton = New GALVITRO2.SplitButton()
        Me.ArrowPanel = New GALVITRO2.PanelNC()
        Me.ArrowRadioFour = New GALVITRO2.RadioButtonNC()
        Me.ArrowRadioFive = New GALVITRO2.RadioButtonNC()
        Me.ArrowRadioSix = New GALVITRO2.RadioButtonNC()
        Me.FillSplitButton = New GALVITRO2.SplitButton()
        Me.FillPanel = New GALVITRO2.PanelNC()
        Me.LineWidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FillRadioOne = New GALVITRO2.RadioButtonNC()
        Me.FillRadioTwo = New GALVITRO2.RadioButtonNC()
        Me.DashPanel = New GALVITRO2.PanelNC()
        Me.DashRadioOne = New GALVITRO2.RadioButtonNC()
        Me.DashRadioTwo = New GALVITRO2.RadioButtonNC()
        Me.PreviewBorder = New GALVITRO2.PanelBlueBorder()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.PreviewDropDown = New GALVITRO2.DropDownButton()
        Me.PreviewButton = New GALVITRO2.ButtonNC()
        Me.PreviewLabelOne = New GALVITRO2.LabelNC()
        Me.PreviewLabelTwo = New GALVITRO2.LabelNC()
        Me.SampleBorder = New GALVITRO2.PanelBlueBorder()
        Me.SamplePictureOne = New GALVITRO2.PictureBoxNC()
        Me.SampleBorderTwo = New GALVITRO2.PanelBlueBorder()
        Me.SamplePictureTwo = New GALVITRO2.PictureBoxNC()
        Me.SamplePanelOne = New GALVITRO2.PanelNC()
        Me.SamplePanelTwo = New GALVITRO2.PanelNC()
        Me.SymbolSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SymbolRadioOne = New GALVITRO2.RadioButtonNC()
        Me.SymbolRadioTwo = New GALVITRO2.RadioButtonNC()
        Me.SymbolLabel = New GALVITRO2.LabelNC()
        Me.BeginArrowDropDown = New GALVITRO2.DropDownButton()
        Me.EndArrowDropDown = New GALVITRO2.DropDownButton()
        Me.EndArrowLabel = New GALVITRO2.LabelNC()
        Me.SymbolDropDown = New GALVITRO2.DropDownButton()
        Me.UnderlineOne = New GALVITRO2.HeadingUnderline()
        Me.UnderlineTwo = New GALVITRO2.HeadingUnderline()
        Me.UnderlineThree = New GALVITRO2.HeadingUnderline()
        Me.UnderlineFour = New GALVITRO2.HeadingUnderline()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.FooterPanelTwo = New GALVITRO2.PanelNC()
        Me.FooterLabelTwo = New GALVITRO2.LabelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.ColorPanel.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WidthPanel.SuspendLayout()
        Me.ArrowPanel.SuspendLayout()
        Me.FillPanel.SuspendLayout()
        CType(Me.LineWidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DashPanel.SuspendLayout()
        Me.PreviewBorder.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.SampleBorder.SuspendLayout()
        Me.SampleBorderTwo.SuspendLayout()
        Me.SamplePanelOne.SuspendLayout()
        Me.SamplePanelTwo.SuspendLayout()
        CType(Me.SymbolSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.FooterPanelTwo.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.PreviewBorder)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(540, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.ApplyButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(520, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(334, 9)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 0
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(430, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'PreviewBorder
        '
        Me.PreviewBorder.Controls.Add(Me.ContentPanel)
        Me.PreviewBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewBorder.Name = "PreviewBorder"
        Me.PreviewBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.PreviewBorder.Size = New System.Drawing.Size(540, 900)
        Me.PreviewBorder.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.LeftPanel)
        Me.ContentPanel.Controls.Add(Me.RightPanel)
        Me.ContentPanel.Controls.Add(Me.StyleSplitButton)
        Me.ContentPanel.Controls.Add(Me.StyleHeading)
        Me.ContentPanel.Controls.Add(Me.ColorPanel)
        Me.ContentPanel.Controls.Add(Me.WidthPanel)
        Me.ContentPanel.Controls.Add(Me.ArrowPanel)
        Me.ContentPanel.Controls.Add(Me.FillPanel)
        Me.ContentPanel.Controls.Add(Me.DashPanel)
        Me.ContentPanel.Controls.Add(Me.PreviewPanel)
        Me.ContentPanel.Controls.Add(Me.SampleBorder)
        Me.ContentPanel.Controls.Add(Me.SamplePictureOne)
        Me.ContentPanel.Controls.Add(Me.SamplePictureTwo)
        Me.ContentPanel.Controls.Add(Me.SamplePanelOne)
        Me.ContentPanel.Controls.Add(Me.SamplePanelTwo)
        Me.ContentPanel.Controls.Add(Me.SymbolSpinBox)
        Me.ContentPanel.Controls.Add(Me.SymbolRadioOne)
        Me.ContentPanel.Controls.Add(Me.SymbolRadioTwo)
        Me.ContentPanel.Controls.Add(Me.SymbolLabel)
        Me.ContentPanel.Controls.Add(Me.SymbolDropDown)
        Me.ContentPanel.Controls.Add(Me.UnderlineOne)
        Me.ContentPanel.Controls.Add(Me.UnderlineTwo)
        Me.ContentPanel.Controls.Add(Me.UnderlineThree)
        Me.ContentPanel.Controls.Add(Me.UnderlineFour)
        Me.ContentPanel.Controls.Add(Me.FooterLabel)
        Me.ContentPanel.Controls.Add(Me.FooterPanelTwo)
        Me.ContentPanel.Controls.Add(Me.FooterLabelTwo)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(540, 900)
        Me.ContentPanel.TabIndex = 0
        '
        'LeftPanel
        '
        Me.LeftPanel.Location = New System.Drawing.Point(10, 160)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(60, 30)
        Me.LeftPanel.TabIndex = 0
        '
        'RightPanel
        '
        Me.RightPanel.Location = New System.Drawing.Point(10, 196)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(60, 30)
        Me.RightPanel.TabIndex = 1
        '
        'StyleSplitButton
        '
        Me.StyleSplitButton.AnimationSpeed = 0
        Me.StyleSplitButton.Location = New System.Drawing.Point(10, 232)
        Me.StyleSplitButton.Name = "StyleSplitButton"
        Me.StyleSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.StyleSplitButton.TabIndex = 2
        Me.StyleSplitButton.UseVisualStyleBackColor = True
        '
        'StyleHeading
        '
        Me.StyleHeading.Location = New System.Drawing.Point(10, 10)
        Me.StyleHeading.Name = "StyleHeading"
        Me.StyleHeading.Size = New System.Drawing.Size(540, 24)
        Me.StyleHeading.TabIndex = 3
        '
        'ColorPanel
        '
        Me.ColorPanel.Controls.Add(Me.ColorRadioOne)
        Me.ColorPanel.Controls.Add(Me.ColorRadioTwo)
        Me.ColorPanel.Location = New System.Drawing.Point(10, 264)
        Me.ColorPanel.Name = "ColorPanel"
        Me.ColorPanel.Size = New System.Drawing.Size(326, 42)
        Me.ColorPanel.TabIndex = 4
        '
        'ColorRadioOne
        '
        Me.ColorRadioOne.Location = New System.Drawing.Point(10, 10)
        Me.ColorRadioOne.Name = "ColorRadioOne"
        Me.ColorRadioOne.Size = New System.Drawing.Size(150, 22)
        Me.ColorRadioOne.TabIndex = 0
        Me.ColorRadioOne.UseVisualStyleBackColor = True
        '
        'ColorRadioTwo
        '
        Me.ColorRadioTwo.Location = New System.Drawing.Point(166, 10)
        Me.ColorRadioTwo.Name = "ColorRadioTwo"
        Me.ColorRadioTwo.Size = New System.Drawing.Size(150, 22)
        Me.ColorRadioTwo.TabIndex = 1
        Me.ColorRadioTwo.UseVisualStyleBackColor = True
        '
        'WidthPanel
        '
        Me.WidthPanel.Controls.Add(Me.WidthSpinBox)
        Me.WidthPanel.Controls.Add(Me.WidthHeading)
        Me.WidthPanel.Controls.Add(Me.WidthRadioOne)
        Me.WidthPanel.Controls.Add(Me.WidthRadioTwo)
        Me.WidthPanel.Controls.Add(Me.LineWidthSpinBox)
        Me.WidthPanel.Location = New System.Drawing.Point(10, 312)
        Me.WidthPanel.Name = "WidthPanel"
        Me.WidthPanel.Size = New System.Drawing.Size(478, 72)
        Me.WidthPanel.TabIndex = 5
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(10, 40)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 0
        '
        'WidthHeading
        '
        Me.WidthHeading.Location = New System.Drawing.Point(10, 10)
        Me.WidthHeading.Name = "WidthHeading"
        Me.WidthHeading.Size = New System.Drawing.Size(540, 24)
        Me.WidthHeading.TabIndex = 1
        '
        'WidthRadioOne
        '
        Me.WidthRadioOne.Location = New System.Drawing.Point(86, 40)
        Me.WidthRadioOne.Name = "WidthRadioOne"
        Me.WidthRadioOne.Size = New System.Drawing.Size(150, 22)
        Me.WidthRadioOne.TabIndex = 2
        Me.WidthRadioOne.UseVisualStyleBackColor = True
        '
        'WidthRadioTwo
        '
        Me.WidthRadioTwo.Location = New System.Drawing.Point(242, 40)
        Me.WidthRadioTwo.Name = "WidthRadioTwo"
        Me.WidthRadioTwo.Size = New System.Drawing.Size(150, 22)
        Me.WidthRadioTwo.TabIndex = 3
        Me.WidthRadioTwo.UseVisualStyleBackColor = True
        '
        'LineWidthSpinBox
        '
        Me.LineWidthSpinBox.Location = New System.Drawing.Point(398, 40)
        Me.LineWidthSpinBox.Name = "LineWidthSpinBox"
        Me.LineWidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.LineWidthSpinBox.TabIndex = 4
        '
        'ArrowPanel
        '
        Me.ArrowPanel.Controls.Add(Me.ArrowHeading)
        Me.ArrowPanel.Controls.Add(Me.ArrowRadioOne)
        Me.ArrowPanel.Controls.Add(Me.ArrowRadioTwo)
        Me.ArrowPanel.Controls.Add(Me.ArrowRadioThree)
        Me.ArrowPanel.Controls.Add(Me.ArrowSplitButton)
        Me.ArrowPanel.Controls.Add(Me.ArrowRadioFour)
        Me.ArrowPanel.Controls.Add(Me.ArrowRadioFive)
        Me.ArrowPanel.Controls.Add(Me.ArrowRadioSix)
        Me.ArrowPanel.Controls.Add(Me.BeginArrowDropDown)
        Me.ArrowPanel.Controls.Add(Me.EndArrowDropDown)
        Me.ArrowPanel.Controls.Add(Me.EndArrowLabel)
        Me.ArrowPanel.Location = New System.Drawing.Point(10, 390)
        Me.ArrowPanel.Name = "ArrowPanel"
        Me.ArrowPanel.Size = New System.Drawing.Size(482, 162)
        Me.ArrowPanel.TabIndex = 6
        '
        'ArrowHeading
        '
        Me.ArrowHeading.Location = New System.Drawing.Point(10, 10)
        Me.ArrowHeading.Name = "ArrowHeading"
        Me.ArrowHeading.Size = New System.Drawing.Size(540, 24)
        Me.ArrowHeading.TabIndex = 0
        '
        'ArrowRadioOne
        '
        Me.ArrowRadioOne.Location = New System.Drawing.Point(10, 40)
        Me.ArrowRadioOne.Name = "ArrowRadioOne"
        Me.ArrowRadioOne.Size = New System.Drawing.Size(150, 22)
        Me.ArrowRadioOne.TabIndex = 1
        Me.ArrowRadioOne.UseVisualStyleBackColor = True
        '
        'ArrowRadioTwo
        '
        Me.ArrowRadioTwo.Location = New System.Drawing.Point(166, 40)
        Me.ArrowRadioTwo.Name = "ArrowRadioTwo"
        Me.ArrowRadioTwo.Size = New System.Drawing.Size(150, 22)
        Me.ArrowRadioTwo.TabIndex = 2
        Me.ArrowRadioTwo.UseVisualStyleBackColor = True
        '
        'ArrowRadioThree
        '
        Me.ArrowRadioThree.Location = New System.Drawing.Point(322, 40)
        Me.ArrowRadioThree.Name = "ArrowRadioThree"
        Me.ArrowRadioThree.Size = New System.Drawing.Size(150, 22)
        Me.ArrowRadioThree.TabIndex = 3
        Me.ArrowRadioThree.UseVisualStyleBackColor = True
        '
        'ArrowSplitButton
        '
        Me.ArrowSplitButton.AnimationSpeed = 0
        Me.ArrowSplitButton.Location = New System.Drawing.Point(10, 68)
        Me.ArrowSplitButton.Name = "ArrowSplitButton"
        Me.ArrowSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ArrowSplitButton.TabIndex = 4
        Me.ArrowSplitButton.UseVisualStyleBackColor = True
        '
        'ArrowRadioFour
        '
        Me.ArrowRadioFour.Location = New System.Drawing.Point(106, 68)
        Me.ArrowRadioFour.Name = "ArrowRadioFour"
        Me.ArrowRadioFour.Size = New System.Drawing.Size(150, 22)
        Me.ArrowRadioFour.TabIndex = 5
        Me.ArrowRadioFour.UseVisualStyleBackColor = True
        '
        'ArrowRadioFive
        '
        Me.ArrowRadioFive.Location = New System.Drawing.Point(262, 68)
        Me.ArrowRadioFive.Name = "ArrowRadioFive"
        Me.ArrowRadioFive.Size = New System.Drawing.Size(150, 22)
        Me.ArrowRadioFive.TabIndex = 6
        Me.ArrowRadioFive.UseVisualStyleBackColor = True
        '
        'ArrowRadioSix
        '
        Me.ArrowRadioSix.Location = New System.Drawing.Point(10, 100)
        Me.ArrowRadioSix.Name = "ArrowRadioSix"
        Me.ArrowRadioSix.Size = New System.Drawing.Size(150, 22)
        Me.ArrowRadioSix.TabIndex = 7
        Me.ArrowRadioSix.UseVisualStyleBackColor = True
        '
        'BeginArrowDropDown
        '
        Me.BeginArrowDropDown.AnimationSpeed = 0
        Me.BeginArrowDropDown.Location = New System.Drawing.Point(166, 100)
        Me.BeginArrowDropDown.Name = "BeginArrowDropDown"
        Me.BeginArrowDropDown.Size = New System.Drawing.Size(90, 26)
        Me.BeginArrowDropDown.TabIndex = 8
        Me.BeginArrowDropDown.UseVisualStyleBackColor = True
        '
        'EndArrowDropDown
        '
        Me.EndArrowDropDown.AnimationSpeed = 0
        Me.EndArrowDropDown.Location = New System.Drawing.Point(262, 100)
        Me.EndArrowDropDown.Name = "EndArrowDropDown"
        Me.EndArrowDropDown.Size = New System.Drawing.Size(90, 26)
        Me.EndArrowDropDown.TabIndex = 9
        Me.EndArrowDropDown.UseVisualStyleBackColor = True
        '
        'EndArrowLabel
        '
        Me.EndArrowLabel.Location = New System.Drawing.Point(10, 132)
        Me.EndArrowLabel.Name = "EndArrowLabel"
        Me.EndArrowLabel.Size = New System.Drawing.Size(110, 20)
        Me.EndArrowLabel.TabIndex = 10
        '
        'FillPanel
        '
        Me.FillPanel.Controls.Add(Me.FillSplitButton)
        Me.FillPanel.Controls.Add(Me.FillRadioOne)
        Me.FillPanel.Controls.Add(Me.FillRadioTwo)
        Me.FillPanel.Location = New System.Drawing.Point(10, 558)
        Me.FillPanel.Name = "FillPanel"
        Me.FillPanel.Size = New System.Drawing.Size(422, 46)
        Me.FillPanel.TabIndex = 7
        '
        'FillSplitButton
        '
        Me.FillSplitButton.AnimationSpeed = 0
        Me.FillSplitButton.Location = New System.Drawing.Point(10, 10)
        Me.FillSplitButton.Name = "FillSplitButton"
        Me.FillSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.FillSplitButton.TabIndex = 0
        Me.FillSplitButton.UseVisualStyleBackColor = True
        '
        'FillRadioOne
        '
        Me.FillRadioOne.Location = New System.Drawing.Point(106, 10)
        Me.FillRadioOne.Name = "FillRadioOne"
        Me.FillRadioOne.Size = New System.Drawing.Size(150, 22)
        Me.FillRadioOne.TabIndex = 1
        Me.FillRadioOne.UseVisualStyleBackColor = True
        '
        'FillRadioTwo
        '
        Me.FillRadioTwo.Location = New System.Drawing.Point(262, 10)
        Me.FillRadioTwo.Name = "FillRadioTwo"
        Me.FillRadioTwo.Size = New System.Drawing.Size(150, 22)
        Me.FillRadioTwo.TabIndex = 2
        Me.FillRadioTwo.UseVisualStyleBackColor = True
        '
        'DashPanel
        '
        Me.DashPanel.Controls.Add(Me.DashRadioOne)
        Me.DashPanel.Controls.Add(Me.DashRadioTwo)
        Me.DashPanel.Location = New System.Drawing.Point(10, 610)
        Me.DashPanel.Name = "DashPanel"
        Me.DashPanel.Size = New System.Drawing.Size(326, 42)
        Me.DashPanel.TabIndex = 8
        '
        'DashRadioOne
        '
        Me.DashRadioOne.Location = New System.Drawing.Point(10, 10)
        Me.DashRadioOne.Name = "DashRadioOne"
        Me.DashRadioOne.Size = New System.Drawing.Size(150, 22)
        Me.DashRadioOne.TabIndex = 0
        Me.DashRadioOne.UseVisualStyleBackColor = True
        '
        'DashRadioTwo
        '
        Me.DashRadioTwo.Location = New System.Drawing.Point(166, 10)
        Me.DashRadioTwo.Name = "DashRadioTwo"
        Me.DashRadioTwo.Size = New System.Drawing.Size(150, 22)
        Me.DashRadioTwo.TabIndex = 1
        Me.DashRadioTwo.UseVisualStyleBackColor = True
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.PreviewDropDown)
        Me.PreviewPanel.Controls.Add(Me.PreviewButton)
        Me.PreviewPanel.Controls.Add(Me.PreviewLabelOne)
        Me.PreviewPanel.Controls.Add(Me.PreviewLabelTwo)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 658)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(206, 98)
        Me.PreviewPanel.TabIndex = 9
        '
        'PreviewDropDown
        '
        Me.PreviewDropDown.AnimationSpeed = 0
        Me.PreviewDropDown.Location = New System.Drawing.Point(10, 10)
        Me.PreviewDropDown.Name = "PreviewDropDown"
        Me.PreviewDropDown.Size = New System.Drawing.Size(90, 26)
        Me.PreviewDropDown.TabIndex = 0
        Me.PreviewDropDown.UseVisualStyleBackColor = True
        '
        'PreviewButton
        '
        Me.PreviewButton.Location = New System.Drawing.Point(106, 10)
        Me.PreviewButton.Name = "PreviewButton"
        Me.PreviewButton.Size = New System.Drawing.Size(90, 26)
        Me.PreviewButton.TabIndex = 1
        Me.PreviewButton.UseVisualStyleBackColor = True
        '
        'PreviewLabelOne
        '
        Me.PreviewLabelOne.Location = New System.Drawing.Point(10, 42)
        Me.PreviewLabelOne.Name = "PreviewLabelOne"
        Me.PreviewLabelOne.Size = New System.Drawing.Size(110, 20)
        Me.PreviewLabelOne.TabIndex = 2
        '
        'PreviewLabelTwo
        '
        Me.PreviewLabelTwo.Location = New System.Drawing.Point(10, 68)
        Me.PreviewLabelTwo.Name = "PreviewLabelTwo"
        Me.PreviewLabelTwo.Size = New System.Drawing.Size(110, 20)
        Me.PreviewLabelTwo.TabIndex = 3
        '
        'SampleBorder
        '
        Me.SampleBorder.Controls.Add(Me.SampleBorderTwo)
        Me.SampleBorder.Location = New System.Drawing.Point(10, 762)
        Me.SampleBorder.Name = "SampleBorder"
        Me.SampleBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.SampleBorder.Size = New System.Drawing.Size(80, 56)
        Me.SampleBorder.TabIndex = 10
        '
        'SampleBorderTwo
        '
        Me.SampleBorderTwo.Location = New System.Drawing.Point(10, 10)
        Me.SampleBorderTwo.Name = "SampleBorderTwo"
        Me.SampleBorderTwo.Padding = New System.Windows.Forms.Padding(1)
        Me.SampleBorderTwo.Size = New System.Drawing.Size(60, 30)
        Me.SampleBorderTwo.TabIndex = 0
        '
        'SamplePictureOne
        '
        Me.SamplePictureOne.Location = New System.Drawing.Point(10, 824)
        Me.SamplePictureOne.Name = "SamplePictureOne"
        Me.SamplePictureOne.Size = New System.Drawing.Size(60, 40)
        Me.SamplePictureOne.TabIndex = 11
        '
        'SamplePictureTwo
        '
        Me.SamplePictureTwo.Location = New System.Drawing.Point(76, 824)
        Me.SamplePictureTwo.Name = "SamplePictureTwo"
        Me.SamplePictureTwo.Size = New System.Drawing.Size(60, 40)
        Me.SamplePictureTwo.TabIndex = 12
        '
        'SamplePanelOne
        '
        Me.SamplePanelOne.Location = New System.Drawing.Point(10, 870)
        Me.SamplePanelOne.Name = "SamplePanelOne"
        Me.SamplePanelOne.Size = New System.Drawing.Size(60, 30)
        Me.SamplePanelOne.TabIndex = 13
        '
        'SamplePanelTwo
        '
        Me.SamplePanelTwo.Location = New System.Drawing.Point(10, 906)
        Me.SamplePanelTwo.Name = "SamplePanelTwo"
        Me.SamplePanelTwo.Size = New System.Drawing.Size(60, 30)
        Me.SamplePanelTwo.TabIndex = 14
        '
        'SymbolSpinBox
        '
        Me.SymbolSpinBox.Location = New System.Drawing.Point(126, 942)
        Me.SymbolSpinBox.Name = "SymbolSpinBox"
        Me.SymbolSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.SymbolSpinBox.TabIndex = 15
        '
        'SymbolRadioOne
        '
        Me.SymbolRadioOne.Location = New System.Drawing.Point(202, 942)
        Me.SymbolRadioOne.Name = "SymbolRadioOne"
        Me.SymbolRadioOne.Size = New System.Drawing.Size(150, 22)
        Me.SymbolRadioOne.TabIndex = 16
        Me.SymbolRadioOne.UseVisualStyleBackColor = True
        '
        'SymbolRadioTwo
        '
        Me.SymbolRadioTwo.Location = New System.Drawing.Point(358, 942)
        Me.SymbolRadioTwo.Name = "SymbolRadioTwo"
        Me.SymbolRadioTwo.Size = New System.Drawing.Size(150, 22)
        Me.SymbolRadioTwo.TabIndex = 17
        Me.SymbolRadioTwo.UseVisualStyleBackColor = True
        '
        'SymbolLabel
        '
        Me.SymbolLabel.Location = New System.Drawing.Point(10, 942)
        Me.SymbolLabel.Name = "SymbolLabel"
        Me.SymbolLabel.Size = New System.Drawing.Size(110, 20)
        Me.SymbolLabel.TabIndex = 18
        '
        'SymbolDropDown
        '
        Me.SymbolDropDown.AnimationSpeed = 0
        Me.SymbolDropDown.Location = New System.Drawing.Point(10, 970)
        Me.SymbolDropDown.Name = "SymbolDropDown"
        Me.SymbolDropDown.Size = New System.Drawing.Size(90, 26)
        Me.SymbolDropDown.TabIndex = 19
        Me.SymbolDropDown.UseVisualStyleBackColor = True
        '
        'UnderlineOne
        '
        Me.UnderlineOne.Location = New System.Drawing.Point(10, 40)
        Me.UnderlineOne.Name = "UnderlineOne"
        Me.UnderlineOne.Size = New System.Drawing.Size(540, 24)
        Me.UnderlineOne.TabIndex = 20
        '
        'UnderlineTwo
        '
        Me.UnderlineTwo.Location = New System.Drawing.Point(10, 70)
        Me.UnderlineTwo.Name = "UnderlineTwo"
        Me.UnderlineTwo.Size = New System.Drawing.Size(540, 24)
        Me.UnderlineTwo.TabIndex = 21
        '
        'UnderlineThree
        '
        Me.UnderlineThree.Location = New System.Drawing.Point(10, 100)
        Me.UnderlineThree.Name = "UnderlineThree"
        Me.UnderlineThree.Size = New System.Drawing.Size(540, 24)
        Me.UnderlineThree.TabIndex = 22
        '
        'UnderlineFour
        '
        Me.UnderlineFour.Location = New System.Drawing.Point(10, 130)
        Me.UnderlineFour.Name = "UnderlineFour"
        Me.UnderlineFour.Size = New System.Drawing.Size(540, 24)
        Me.UnderlineFour.TabIndex = 23
        '
        'FooterLabel
        '
        Me.FooterLabel.Location = New System.Drawing.Point(10, 1002)
        Me.FooterLabel.Name = "FooterLabel"
        Me.FooterLabel.Size = New System.Drawing.Size(110, 20)
        Me.FooterLabel.TabIndex = 24
        '
        'FooterPanelTwo
        '
        Me.FooterPanelTwo.Location = New System.Drawing.Point(10, 1028)
        Me.FooterPanelTwo.Name = "FooterPanelTwo"
        Me.FooterPanelTwo.Size = New System.Drawing.Size(60, 30)
        Me.FooterPanelTwo.TabIndex = 25
        '
        'FooterLabelTwo
        '
        Me.FooterLabelTwo.Location = New System.Drawing.Point(10, 1064)
        Me.FooterLabelTwo.Name = "FooterLabelTwo"
        Me.FooterLabelTwo.Size = New System.Drawing.Size(110, 20)
        Me.FooterLabelTwo.TabIndex = 26
        '
        'LineDetailFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(540, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LineDetailFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanelTwo.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        CType(Me.SymbolSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SamplePanelTwo.ResumeLayout(False)
        Me.SamplePanelOne.ResumeLayout(False)
        Me.SampleBorderTwo.ResumeLayout(False)
        Me.SampleBorder.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.PreviewBorder.ResumeLayout(False)
        Me.DashPanel.ResumeLayout(False)
        CType(Me.LineWidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FillPanel.ResumeLayout(False)
        Me.ArrowPanel.ResumeLayout(False)
        Me.WidthPanel.ResumeLayout(False)
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorPanel.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents StyleSplitButton As GALVITRO2.SplitButton
    Friend WithEvents StyleHeading As GALVITRO2.HeadingLine
    Friend WithEvents ColorRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents ColorRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthHeading As GALVITRO2.HeadingLine
    Friend WithEvents WidthRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents WidthRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents WidthPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowHeading As GALVITRO2.HeadingLine
    Friend WithEvents ArrowRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioThree As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ArrowPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowRadioFour As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioFive As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioSix As GALVITRO2.RadioButtonNC
    Friend WithEvents FillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents LineWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents FillRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents DashPanel As GALVITRO2.PanelNC
    Friend WithEvents DashRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents DashRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents PreviewBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewDropDown As GALVITRO2.DropDownButton
    Friend WithEvents PreviewButton As GALVITRO2.ButtonNC
    Friend WithEvents PreviewLabelOne As GALVITRO2.LabelNC
    Friend WithEvents PreviewLabelTwo As GALVITRO2.LabelNC
    Friend WithEvents SampleBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents SamplePictureOne As GALVITRO2.PictureBoxNC
    Friend WithEvents SampleBorderTwo As GALVITRO2.PanelBlueBorder
    Friend WithEvents SamplePictureTwo As GALVITRO2.PictureBoxNC
    Friend WithEvents SamplePanelOne As GALVITRO2.PanelNC
    Friend WithEvents SamplePanelTwo As GALVITRO2.PanelNC
    Friend WithEvents SymbolSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SymbolRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents SymbolRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents SymbolLabel As GALVITRO2.LabelNC
    Friend WithEvents BeginArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents SymbolDropDown As GALVITRO2.DropDownButton
    Friend WithEvents UnderlineOne As GALVITRO2.HeadingUnderline
    Friend WithEvents UnderlineTwo As GALVITRO2.HeadingUnderline
    Friend WithEvents UnderlineThree As GALVITRO2.HeadingUnderline
    Friend WithEvents UnderlineFour As GALVITRO2.HeadingUnderline
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanelTwo As GALVITRO2.PanelNC
    Friend WithEvents FooterLabelTwo As GALVITRO2.LabelNC
End Class
