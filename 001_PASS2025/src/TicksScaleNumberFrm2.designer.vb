<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TicksScaleNumberFrm2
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
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.MiddlePanel = New GALVITRO2.PanelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.FirstButton = New GALVITRO2.ButtonNC()
        Me.SecondButton = New GALVITRO2.ButtonNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.EnableCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ScaleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TitleTextBox = New GALVITRO2.TextBoxNC()
        Me.TitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.LinearRadioButton = New GALVITRO2.RadioButtonNC()
        Me.LogRadioButton = New GALVITRO2.RadioButtonNC()
        Me.CustomRadioButton = New GALVITRO2.RadioButtonNC()
        Me.RangePanel = New GALVITRO2.PanelNC()
        Me.StepPanel = New GALVITRO2.PanelNC()
        Me.MinLabel = New GALVITRO2.LabelNC()
        Me.MaxLabel = New GALVITRO2.LabelNC()
        Me.MinTextBox = New GALVITRO2.TextBoxNC()
        Me.MaxTextBox = New GALVITRO2.TextBoxNC()
        Me.UnitComboBox = New GALVITRO2.ComboBoxNC()
        Me.DecimalSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FormatComboBox = New GALVITRO2.ComboBoxNC()
        Me.LabelTextBox = New GALVITRO2.TextBoxNC()
        Me.SectionUnderline = New GALVITRO2.HeadingUnderline()
        Me.ShowGridRadioButton = New GALVITRO2.RadioButtonNC()
        Me.ShowLabelsRadioButton = New GALVITRO2.RadioButtonNC()
        Me.AutoRadioButton = New GALVITRO2.RadioButtonNC()
        Me.ManualRadioButton = New GALVITRO2.RadioButtonNC()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.FooterBlueBorder = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.MiddlePanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RangePanel.SuspendLayout()
        Me.StepPanel.SuspendLayout()
        CType(Me.DecimalSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.FooterBlueBorder.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BottomPanel)
        Me.FormBackPanel.Controls.Add(Me.MainSplitContainer)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(683, 534)
        Me.FormBackPanel.TabIndex = 0
        '
        'BottomPanel
        '
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(663, 44)
        Me.BottomPanel.TabIndex = 0
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BlueBorderPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TopPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MiddlePanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FirstButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.EnableCheckBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ScaleSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TitleTextBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TitleUnderline)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LinearRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LogRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.CustomRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MinLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MaxLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MinTextBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MaxTextBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.UnitComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.DecimalSpinBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.FormatComboBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LabelTextBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SectionUnderline)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowGridRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ShowLabelsRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.AutoRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ManualRadioButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.RichTextBox_Notes)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.OptionsPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.RangePanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.StepPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.FooterPanel)
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.SplitterDistance = 518
        Me.MainSplitContainer.Size = New System.Drawing.Size(683, 534)
        Me.MainSplitContainer.TabIndex = 1
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 70)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'TopPanel
        '
        Me.TopPanel.Location = New System.Drawing.Point(10, 106)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(60, 30)
        Me.TopPanel.TabIndex = 1
        '
        'MiddlePanel
        '
        Me.MiddlePanel.Location = New System.Drawing.Point(10, 142)
        Me.MiddlePanel.Name = "MiddlePanel"
        Me.MiddlePanel.Size = New System.Drawing.Size(60, 30)
        Me.MiddlePanel.TabIndex = 2
        '
        'FirstButton
        '
        Me.FirstButton.Location = New System.Drawing.Point(10, 178)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(90, 26)
        Me.FirstButton.TabIndex = 3
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'SecondButton
        '
        Me.SecondButton.Location = New System.Drawing.Point(106, 178)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondButton.TabIndex = 4
        Me.SecondButton.UseVisualStyleBackColor = True
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.Location = New System.Drawing.Point(202, 178)
        Me.EnableCheckBox.Name = "EnableCheckBox"
        Me.EnableCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.EnableCheckBox.TabIndex = 5
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'ScaleSpinBox
        '
        Me.ScaleSpinBox.Location = New System.Drawing.Point(358, 178)
        Me.ScaleSpinBox.Name = "ScaleSpinBox"
        Me.ScaleSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.ScaleSpinBox.TabIndex = 6
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(10, 210)
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(150, 22)
        Me.TitleTextBox.TabIndex = 7
        '
        'TitleUnderline
        '
        Me.TitleUnderline.Location = New System.Drawing.Point(10, 10)
        Me.TitleUnderline.Name = "TitleUnderline"
        Me.TitleUnderline.Size = New System.Drawing.Size(540, 24)
        Me.TitleUnderline.TabIndex = 8
        '
        'LinearRadioButton
        '
        Me.LinearRadioButton.Location = New System.Drawing.Point(166, 210)
        Me.LinearRadioButton.Name = "LinearRadioButton"
        Me.LinearRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.LinearRadioButton.TabIndex = 9
        Me.LinearRadioButton.UseVisualStyleBackColor = True
        '
        'LogRadioButton
        '
        Me.LogRadioButton.Location = New System.Drawing.Point(322, 210)
        Me.LogRadioButton.Name = "LogRadioButton"
        Me.LogRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.LogRadioButton.TabIndex = 10
        Me.LogRadioButton.UseVisualStyleBackColor = True
        '
        'CustomRadioButton
        '
        Me.CustomRadioButton.Location = New System.Drawing.Point(10, 238)
        Me.CustomRadioButton.Name = "CustomRadioButton"
        Me.CustomRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.CustomRadioButton.TabIndex = 11
        Me.CustomRadioButton.UseVisualStyleBackColor = True
        '
        'MinLabel
        '
        Me.MinLabel.Location = New System.Drawing.Point(10, 266)
        Me.MinLabel.Name = "MinLabel"
        Me.MinLabel.Size = New System.Drawing.Size(110, 20)
        Me.MinLabel.TabIndex = 12
        '
        'MaxLabel
        '
        Me.MaxLabel.Location = New System.Drawing.Point(10, 294)
        Me.MaxLabel.Name = "MaxLabel"
        Me.MaxLabel.Size = New System.Drawing.Size(110, 20)
        Me.MaxLabel.TabIndex = 13
        '
        'MinTextBox
        '
        Me.MinTextBox.Location = New System.Drawing.Point(126, 266)
        Me.MinTextBox.Name = "MinTextBox"
        Me.MinTextBox.Size = New System.Drawing.Size(150, 22)
        Me.MinTextBox.TabIndex = 14
        '
        'MaxTextBox
        '
        Me.MaxTextBox.Location = New System.Drawing.Point(126, 294)
        Me.MaxTextBox.Name = "MaxTextBox"
        Me.MaxTextBox.Size = New System.Drawing.Size(150, 22)
        Me.MaxTextBox.TabIndex = 15
        '
        'UnitComboBox
        '
        Me.UnitComboBox.FormattingEnabled = True
        Me.UnitComboBox.Location = New System.Drawing.Point(282, 294)
        Me.UnitComboBox.Name = "UnitComboBox"
        Me.UnitComboBox.Size = New System.Drawing.Size(150, 22)
        Me.UnitComboBox.TabIndex = 16
        '
        'DecimalSpinBox
        '
        Me.DecimalSpinBox.Location = New System.Drawing.Point(438, 294)
        Me.DecimalSpinBox.Name = "DecimalSpinBox"
        Me.DecimalSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.DecimalSpinBox.TabIndex = 17
        '
        'FormatComboBox
        '
        Me.FormatComboBox.FormattingEnabled = True
        Me.FormatComboBox.Location = New System.Drawing.Point(10, 322)
        Me.FormatComboBox.Name = "FormatComboBox"
        Me.FormatComboBox.Size = New System.Drawing.Size(150, 22)
        Me.FormatComboBox.TabIndex = 18
        '
        'LabelTextBox
        '
        Me.LabelTextBox.Location = New System.Drawing.Point(166, 322)
        Me.LabelTextBox.Name = "LabelTextBox"
        Me.LabelTextBox.Size = New System.Drawing.Size(150, 22)
        Me.LabelTextBox.TabIndex = 19
        '
        'SectionUnderline
        '
        Me.SectionUnderline.Location = New System.Drawing.Point(10, 40)
        Me.SectionUnderline.Name = "SectionUnderline"
        Me.SectionUnderline.Size = New System.Drawing.Size(540, 24)
        Me.SectionUnderline.TabIndex = 20
        '
        'ShowGridRadioButton
        '
        Me.ShowGridRadioButton.Location = New System.Drawing.Point(322, 322)
        Me.ShowGridRadioButton.Name = "ShowGridRadioButton"
        Me.ShowGridRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.ShowGridRadioButton.TabIndex = 21
        Me.ShowGridRadioButton.UseVisualStyleBackColor = True
        '
        'ShowLabelsRadioButton
        '
        Me.ShowLabelsRadioButton.Location = New System.Drawing.Point(10, 350)
        Me.ShowLabelsRadioButton.Name = "ShowLabelsRadioButton"
        Me.ShowLabelsRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.ShowLabelsRadioButton.TabIndex = 22
        Me.ShowLabelsRadioButton.UseVisualStyleBackColor = True
        '
        'AutoRadioButton
        '
        Me.AutoRadioButton.Location = New System.Drawing.Point(166, 350)
        Me.AutoRadioButton.Name = "AutoRadioButton"
        Me.AutoRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.AutoRadioButton.TabIndex = 23
        Me.AutoRadioButton.UseVisualStyleBackColor = True
        '
        'ManualRadioButton
        '
        Me.ManualRadioButton.Location = New System.Drawing.Point(322, 350)
        Me.ManualRadioButton.Name = "ManualRadioButton"
        Me.ManualRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.ManualRadioButton.TabIndex = 24
        Me.ManualRadioButton.UseVisualStyleBackColor = True
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 378)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 25
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 10)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.OptionsPanel.TabIndex = 0
        '
        'RangePanel
        '
        Me.RangePanel.Location = New System.Drawing.Point(10, 46)
        Me.RangePanel.Name = "RangePanel"
        Me.RangePanel.Size = New System.Drawing.Size(60, 30)
        Me.RangePanel.TabIndex = 1
        '
        'StepPanel
        '
        Me.StepPanel.Location = New System.Drawing.Point(10, 82)
        Me.StepPanel.Name = "StepPanel"
        Me.StepPanel.Size = New System.Drawing.Size(60, 30)
        Me.StepPanel.TabIndex = 2
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.FooterBlueBorder)
        Me.FooterPanel.Location = New System.Drawing.Point(10, 118)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(80, 56)
        Me.FooterPanel.TabIndex = 3
        '
        'FooterBlueBorder
        '
        Me.FooterBlueBorder.Location = New System.Drawing.Point(10, 10)
        Me.FooterBlueBorder.Name = "FooterBlueBorder"
        Me.FooterBlueBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBlueBorder.Size = New System.Drawing.Size(60, 30)
        Me.FooterBlueBorder.TabIndex = 0
        '
        'TicksScaleNumberFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(683, 534)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TicksScaleNumberFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterBlueBorder.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        CType(Me.DecimalSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepPanel.ResumeLayout(False)
        Me.RangePanel.ResumeLayout(False)
        CType(Me.ScaleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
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
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondButton As GALVITRO2.ButtonNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents EnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ScaleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents LinearRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents LogRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents CustomRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents RangePanel As GALVITRO2.PanelNC
    Friend WithEvents StepPanel As GALVITRO2.PanelNC
    Friend WithEvents MinLabel As GALVITRO2.LabelNC
    Friend WithEvents MaxLabel As GALVITRO2.LabelNC
    Friend WithEvents MinTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents MaxTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents UnitComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents DecimalSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FormatComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents SectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents ShowGridRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ShowLabelsRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents AutoRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ManualRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FooterBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
