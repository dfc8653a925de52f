<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolbarPopupFrm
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.BodyPanel = New GALVITRO2.PanelNC()
        Me.HeadingPanelBottom = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SizeLabel = New GALVITRO2.LabelNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.HeightSpinBox = New GALVITRO2.SpinBoxNC()
        Me.UnitComboBox = New GALVITRO2.ComboBoxNC()
        Me.SecondHeadingLine = New GALVITRO2.HeadingLine()
        Me.EnableCheckBox = New GALVITRO2.CheckBoxNC()
        Me.DetailLabel = New GALVITRO2.LabelNC()
        Me.SplitAddButton = New GALVITRO2.SplitButton()
        Me.ThirdHeadingLine = New GALVITRO2.HeadingLine()
        Me.NoteLabel = New GALVITRO2.LabelNC()
        Me.FourthHeadingLine = New GALVITRO2.HeadingLine()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.HelpButton = New GALVITRO2.ButtonNC()
        Me.ConfirmButton = New GALVITRO2.ButtonNC()
        Me.HeadingPanelTop = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.FirstCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SecondCheckBox = New GALVITRO2.CheckBoxNC()
        Me.FirstHeadingLine = New GALVITRO2.HeadingLine()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.PopupComboBox = New GALVITRO2.ComboBoxNC()
        Me.SecondLabel = New GALVITRO2.LabelNC()
        Me.ModeComboBox = New GALVITRO2.ComboBoxNC()
        Me.TopBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormBackPanel.SuspendLayout()
        Me.BottomBorderPanel.SuspendLayout()
        Me.BodyPanel.SuspendLayout()
        Me.HeadingPanelBottom.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeightSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeadingPanelTop.SuspendLayout()
        Me.TopBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BottomBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.TopBorderPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(560, 360)
        Me.FormBackPanel.TabIndex = 0
        '
        'BottomBorderPanel
        '
        Me.BottomBorderPanel.Controls.Add(Me.BodyPanel)
        Me.BottomBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomBorderPanel.Location = New System.Drawing.Point(10, 42)
        Me.BottomBorderPanel.Name = "BottomBorderPanel"
        Me.BottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BottomBorderPanel.Size = New System.Drawing.Size(540, 308)
        Me.BottomBorderPanel.TabIndex = 0
        '
        'BodyPanel
        '
        Me.BodyPanel.Controls.Add(Me.HeadingPanelBottom)
        Me.BodyPanel.Controls.Add(Me.HeadingPanelTop)
        Me.BodyPanel.BackColor = System.Drawing.Color.White
        Me.BodyPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BodyPanel.Location = New System.Drawing.Point(1, 1)
        Me.BodyPanel.Name = "BodyPanel"
        Me.BodyPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.BodyPanel.Size = New System.Drawing.Size(538, 306)
        Me.BodyPanel.TabIndex = 0
        '
        'HeadingPanelBottom
        '
        Me.HeadingPanelBottom.Controls.Add(Me.SizeLabel)
        Me.HeadingPanelBottom.Controls.Add(Me.WidthSpinBox)
        Me.HeadingPanelBottom.Controls.Add(Me.HeightSpinBox)
        Me.HeadingPanelBottom.Controls.Add(Me.UnitComboBox)
        Me.HeadingPanelBottom.Controls.Add(Me.SecondHeadingLine)
        Me.HeadingPanelBottom.Controls.Add(Me.EnableCheckBox)
        Me.HeadingPanelBottom.Controls.Add(Me.DetailLabel)
        Me.HeadingPanelBottom.Controls.Add(Me.SplitAddButton)
        Me.HeadingPanelBottom.Controls.Add(Me.ThirdHeadingLine)
        Me.HeadingPanelBottom.Controls.Add(Me.NoteLabel)
        Me.HeadingPanelBottom.Controls.Add(Me.FourthHeadingLine)
        Me.HeadingPanelBottom.Controls.Add(Me.ResetButton)
        Me.HeadingPanelBottom.Controls.Add(Me.HelpButton)
        Me.HeadingPanelBottom.Controls.Add(Me.ConfirmButton)
        Me.HeadingPanelBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingPanelBottom.LabelText = ""
        Me.HeadingPanelBottom.Location = New System.Drawing.Point(10, 106)
        Me.HeadingPanelBottom.Name = "HeadingPanelBottom"
        Me.HeadingPanelBottom.Size = New System.Drawing.Size(518, 190)
        Me.HeadingPanelBottom.TabIndex = 0
        '
        'SizeLabel
        '
        Me.SizeLabel.Location = New System.Drawing.Point(0, 24)
        Me.SizeLabel.Name = "SizeLabel"
        Me.SizeLabel.Size = New System.Drawing.Size(100, 16)
        Me.SizeLabel.TabIndex = 0
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(104, 22)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 20)
        Me.WidthSpinBox.TabIndex = 1
        '
        'HeightSpinBox
        '
        Me.HeightSpinBox.Location = New System.Drawing.Point(180, 22)
        Me.HeightSpinBox.Name = "HeightSpinBox"
        Me.HeightSpinBox.Size = New System.Drawing.Size(70, 20)
        Me.HeightSpinBox.TabIndex = 2
        '
        'UnitComboBox
        '
        Me.UnitComboBox.Location = New System.Drawing.Point(256, 21)
        Me.UnitComboBox.Name = "UnitComboBox"
        Me.UnitComboBox.Size = New System.Drawing.Size(100, 21)
        Me.UnitComboBox.TabIndex = 3
        '
        'SecondHeadingLine
        '
        Me.SecondHeadingLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondHeadingLine.LabelText = ""
        Me.SecondHeadingLine.Location = New System.Drawing.Point(0, 48)
        Me.SecondHeadingLine.Name = "SecondHeadingLine"
        Me.SecondHeadingLine.Size = New System.Drawing.Size(516, 16)
        Me.SecondHeadingLine.TabIndex = 4
        Me.SecondHeadingLine.TabStop = False
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.Location = New System.Drawing.Point(0, 68)
        Me.EnableCheckBox.Name = "EnableCheckBox"
        Me.EnableCheckBox.Size = New System.Drawing.Size(200, 20)
        Me.EnableCheckBox.TabIndex = 5
        '
        'DetailLabel
        '
        Me.DetailLabel.Enabled = False
        Me.DetailLabel.Location = New System.Drawing.Point(206, 70)
        Me.DetailLabel.Name = "DetailLabel"
        Me.DetailLabel.Size = New System.Drawing.Size(100, 16)
        Me.DetailLabel.TabIndex = 6
        '
        'SplitAddButton
        '
        Me.SplitAddButton.Enabled = False
        Me.SplitAddButton.Location = New System.Drawing.Point(310, 66)
        Me.SplitAddButton.Name = "SplitAddButton"
        Me.SplitAddButton.Size = New System.Drawing.Size(120, 25)
        Me.SplitAddButton.TabIndex = 7
        Me.SplitAddButton.UseVisualStyleBackColor = True
        '
        'ThirdHeadingLine
        '
        Me.ThirdHeadingLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdHeadingLine.LabelText = ""
        Me.ThirdHeadingLine.Location = New System.Drawing.Point(0, 96)
        Me.ThirdHeadingLine.Name = "ThirdHeadingLine"
        Me.ThirdHeadingLine.Size = New System.Drawing.Size(516, 16)
        Me.ThirdHeadingLine.TabIndex = 8
        Me.ThirdHeadingLine.TabStop = False
        '
        'NoteLabel
        '
        Me.NoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteLabel.Location = New System.Drawing.Point(0, 116)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(516, 16)
        Me.NoteLabel.TabIndex = 9
        '
        'FourthHeadingLine
        '
        Me.FourthHeadingLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthHeadingLine.LabelText = ""
        Me.FourthHeadingLine.Location = New System.Drawing.Point(0, 136)
        Me.FourthHeadingLine.Name = "FourthHeadingLine"
        Me.FourthHeadingLine.Size = New System.Drawing.Size(516, 16)
        Me.FourthHeadingLine.TabIndex = 10
        Me.FourthHeadingLine.TabStop = False
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(0, 158)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(90, 25)
        Me.ResetButton.TabIndex = 11
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.Location = New System.Drawing.Point(330, 158)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(90, 25)
        Me.HelpButton.TabIndex = 12
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.Location = New System.Drawing.Point(426, 158)
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(90, 25)
        Me.ConfirmButton.TabIndex = 13
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'HeadingPanelTop
        '
        Me.HeadingPanelTop.Controls.Add(Me.FirstCheckBox)
        Me.HeadingPanelTop.Controls.Add(Me.SecondCheckBox)
        Me.HeadingPanelTop.Controls.Add(Me.FirstHeadingLine)
        Me.HeadingPanelTop.Controls.Add(Me.FirstLabel)
        Me.HeadingPanelTop.Controls.Add(Me.PopupComboBox)
        Me.HeadingPanelTop.Controls.Add(Me.SecondLabel)
        Me.HeadingPanelTop.Controls.Add(Me.ModeComboBox)
        Me.HeadingPanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanelTop.LabelText = ""
        Me.HeadingPanelTop.Location = New System.Drawing.Point(10, 10)
        Me.HeadingPanelTop.Name = "HeadingPanelTop"
        Me.HeadingPanelTop.Size = New System.Drawing.Size(518, 96)
        Me.HeadingPanelTop.TabIndex = 1
        '
        'FirstCheckBox
        '
        Me.FirstCheckBox.Location = New System.Drawing.Point(0, 22)
        Me.FirstCheckBox.Name = "FirstCheckBox"
        Me.FirstCheckBox.Size = New System.Drawing.Size(250, 20)
        Me.FirstCheckBox.TabIndex = 0
        '
        'SecondCheckBox
        '
        Me.SecondCheckBox.Location = New System.Drawing.Point(260, 22)
        Me.SecondCheckBox.Name = "SecondCheckBox"
        Me.SecondCheckBox.Size = New System.Drawing.Size(250, 20)
        Me.SecondCheckBox.TabIndex = 1
        '
        'FirstHeadingLine
        '
        Me.FirstHeadingLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstHeadingLine.LabelText = ""
        Me.FirstHeadingLine.Location = New System.Drawing.Point(0, 46)
        Me.FirstHeadingLine.Name = "FirstHeadingLine"
        Me.FirstHeadingLine.Size = New System.Drawing.Size(516, 16)
        Me.FirstHeadingLine.TabIndex = 2
        Me.FirstHeadingLine.TabStop = False
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(0, 68)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(100, 16)
        Me.FirstLabel.TabIndex = 3
        '
        'PopupComboBox
        '
        Me.PopupComboBox.Location = New System.Drawing.Point(104, 64)
        Me.PopupComboBox.Name = "PopupComboBox"
        Me.PopupComboBox.Size = New System.Drawing.Size(150, 21)
        Me.PopupComboBox.TabIndex = 4
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(260, 68)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(100, 16)
        Me.SecondLabel.TabIndex = 5
        '
        'ModeComboBox
        '
        Me.ModeComboBox.Location = New System.Drawing.Point(364, 64)
        Me.ModeComboBox.Name = "ModeComboBox"
        Me.ModeComboBox.Size = New System.Drawing.Size(150, 21)
        Me.ModeComboBox.TabIndex = 6
        '
        'TopBorderPanel
        '
        Me.TopBorderPanel.Controls.Add(Me.HeaderPanel)
        Me.TopBorderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.TopBorderPanel.Name = "TopBorderPanel"
        Me.TopBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TopBorderPanel.Size = New System.Drawing.Size(540, 32)
        Me.TopBorderPanel.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Controls.Add(Me.CloseButton)
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(1, 1)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(538, 30)
        Me.HeaderPanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.Location = New System.Drawing.Point(6, 8)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(440, 16)
        Me.TitleLabel.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(510, 3)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(24, 24)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'HintToolTip
        '
        '
        'ToolbarPopupFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(560, 360)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ToolbarPopupFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBackPanel.ResumeLayout(False)
        Me.BottomBorderPanel.ResumeLayout(False)
        Me.BodyPanel.ResumeLayout(False)
        Me.HeadingPanelBottom.ResumeLayout(False)
        Me.HeadingPanelBottom.PerformLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeightSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeadingPanelTop.ResumeLayout(False)
        Me.HeadingPanelTop.PerformLayout()
        Me.TopBorderPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents TopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BodyPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents PopupComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FirstLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents HeightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SizeLabel As GALVITRO2.LabelNC
    Friend WithEvents EnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents DetailLabel As GALVITRO2.LabelNC
    Friend WithEvents SplitAddButton As GALVITRO2.SplitButton
    Friend WithEvents HeadingPanelTop As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents HeadingPanelBottom As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FirstHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents SecondHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents ThirdHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents FourthHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents NoteLabel As GALVITRO2.LabelNC
    Friend WithEvents ModeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
End Class
