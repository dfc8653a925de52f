<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TextFormatFrm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.FontNameComboBox = New System.Windows.Forms.ComboBox()
        Me.FontNameLabel = New GALVITRO2.LabelNC()
        Me.FontSizeLabel = New GALVITRO2.LabelNC()
        Me.FontSizeSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.MainBackPanel = New GALVITRO2.PanelFormBack()
        Me.ColorBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondBackPanel = New GALVITRO2.PanelFormBack()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.PreviewLabel = New GALVITRO2.LabelNC()
        Me.SampleLabel = New GALVITRO2.LabelNC()
        Me.PreviewBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FontBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SizePanel = New GALVITRO2.PanelNC()
        Me.TransparencyPanel = New GALVITRO2.PanelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.BoldCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ItalicCheckBox = New GALVITRO2.CheckBoxNC()
        Me.UnderlineCheckBox = New GALVITRO2.CheckBoxNC()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpinBox = New GALVITRO2.SpinBoxNC()
        Me.PreviewPanel = New System.Windows.Forms.Panel()
        Me.FontHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.SampleContainerPanel = New System.Windows.Forms.Panel()
        Me.ColorHeadingUnderline = New GALVITRO2.HeadingUnderline()
        CType(Me.FontSizeSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainBackPanel.SuspendLayout()
        Me.ColorBorderPanel.SuspendLayout()
        Me.SecondBackPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.PreviewBorderPanel.SuspendLayout()
        Me.FontBorderPanel.SuspendLayout()
        Me.SizePanel.SuspendLayout()
        Me.TransparencyPanel.SuspendLayout()
        Me.ColorPanel.SuspendLayout()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewPanel.SuspendLayout()
        Me.SampleContainerPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainBackPanel
        '
        Me.MainBackPanel.Controls.Add(Me.ColorBorderPanel)
        Me.MainBackPanel.Controls.Add(Me.OkButton)
        Me.MainBackPanel.Controls.Add(Me.CancelButton)
        Me.MainBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainBackPanel.Name = "MainBackPanel"
        Me.MainBackPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.MainBackPanel.Size = New System.Drawing.Size(464, 674)
        Me.MainBackPanel.TabIndex = 0
        '
        'ColorBorderPanel
        '
        Me.ColorBorderPanel.BackColor = System.Drawing.Color.White
        Me.ColorBorderPanel.Controls.Add(Me.TitleLabel)
        Me.ColorBorderPanel.Controls.Add(Me.SubtitleLabel)
        Me.ColorBorderPanel.Controls.Add(Me.SecondBackPanel)
        Me.ColorBorderPanel.Controls.Add(Me.OptionsPanel)
        Me.ColorBorderPanel.Controls.Add(Me.SampleLabel)
        Me.ColorBorderPanel.Controls.Add(Me.FontBorderPanel)
        Me.ColorBorderPanel.Controls.Add(Me.SizePanel)
        Me.ColorBorderPanel.Controls.Add(Me.TransparencyPanel)
        Me.ColorBorderPanel.Controls.Add(Me.Label2)
        Me.ColorBorderPanel.Controls.Add(Me.BoldCheckBox)
        Me.ColorBorderPanel.Controls.Add(Me.ItalicCheckBox)
        Me.ColorBorderPanel.Controls.Add(Me.UnderlineCheckBox)
        Me.ColorBorderPanel.Controls.Add(Me.ColorPanel)
        Me.ColorBorderPanel.Controls.Add(Me.PreviewPanel)
        Me.ColorBorderPanel.Controls.Add(Me.SampleContainerPanel)
        Me.ColorBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColorBorderPanel.Name = "ColorBorderPanel"
        Me.ColorBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ColorBorderPanel.Size = New System.Drawing.Size(464, 674)
        Me.ColorBorderPanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 10)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 0
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 36)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SubtitleLabel.TabIndex = 1
        '
        'SecondBackPanel
        '
        Me.SecondBackPanel.Dock = System.Windows.Forms.DockStyle.None
        Me.SecondBackPanel.Location = New System.Drawing.Point(10, 62)
        Me.SecondBackPanel.Name = "SecondBackPanel"
        Me.SecondBackPanel.Size = New System.Drawing.Size(60, 30)
        Me.SecondBackPanel.TabIndex = 2
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 98)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.OptionsPanel.TabIndex = 3
        '
        'SampleLabel
        '
        Me.SampleLabel.Location = New System.Drawing.Point(10, 134)
        Me.SampleLabel.Name = "SampleLabel"
        Me.SampleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SampleLabel.TabIndex = 4
        '
        'FontBorderPanel
        '
        Me.FontBorderPanel.Controls.Add(Me.FontNameComboBox)
        Me.FontBorderPanel.Controls.Add(Me.FontNameLabel)
        Me.FontBorderPanel.Controls.Add(Me.FontSizeLabel)
        Me.FontBorderPanel.Controls.Add(Me.FontSizeSpinBox)
        Me.FontBorderPanel.Controls.Add(Me.FontHeadingUnderline)
        Me.FontBorderPanel.Location = New System.Drawing.Point(10, 160)
        Me.FontBorderPanel.Name = "FontBorderPanel"
        Me.FontBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FontBorderPanel.Size = New System.Drawing.Size(286, 100)
        Me.FontBorderPanel.TabIndex = 5
        '
        'FontNameComboBox
        '
        Me.FontNameComboBox.FormattingEnabled = True
        Me.FontNameComboBox.Location = New System.Drawing.Point(126, 40)
        Me.FontNameComboBox.Name = "FontNameComboBox"
        Me.FontNameComboBox.Size = New System.Drawing.Size(150, 22)
        Me.FontNameComboBox.TabIndex = 0
        '
        'FontNameLabel
        '
        Me.FontNameLabel.Location = New System.Drawing.Point(10, 40)
        Me.FontNameLabel.Name = "FontNameLabel"
        Me.FontNameLabel.Size = New System.Drawing.Size(110, 20)
        Me.FontNameLabel.TabIndex = 1
        '
        'FontSizeLabel
        '
        Me.FontSizeLabel.Location = New System.Drawing.Point(10, 68)
        Me.FontSizeLabel.Name = "FontSizeLabel"
        Me.FontSizeLabel.Size = New System.Drawing.Size(110, 20)
        Me.FontSizeLabel.TabIndex = 2
        '
        'FontSizeSpinBox
        '
        Me.FontSizeSpinBox.Location = New System.Drawing.Point(126, 68)
        Me.FontSizeSpinBox.Name = "FontSizeSpinBox"
        Me.FontSizeSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.FontSizeSpinBox.TabIndex = 3
        '
        'FontHeadingUnderline
        '
        Me.FontHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.FontHeadingUnderline.Name = "FontHeadingUnderline"
        Me.FontHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.FontHeadingUnderline.TabIndex = 4
        '
        'SizePanel
        '
        Me.SizePanel.Location = New System.Drawing.Point(10, 266)
        Me.SizePanel.Name = "SizePanel"
        Me.SizePanel.Size = New System.Drawing.Size(60, 30)
        Me.SizePanel.TabIndex = 6
        '
        'TransparencyPanel
        '
        Me.TransparencyPanel.Controls.Add(Me.TransparencyLabel)
        Me.TransparencyPanel.Controls.Add(Me.TransparencySpinBox)
        Me.TransparencyPanel.Location = New System.Drawing.Point(10, 302)
        Me.TransparencyPanel.Name = "TransparencyPanel"
        Me.TransparencyPanel.Size = New System.Drawing.Size(206, 42)
        Me.TransparencyPanel.TabIndex = 7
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
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 350)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 8
        '
        'BoldCheckBox
        '
        Me.BoldCheckBox.Location = New System.Drawing.Point(126, 350)
        Me.BoldCheckBox.Name = "BoldCheckBox"
        Me.BoldCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.BoldCheckBox.TabIndex = 9
        Me.BoldCheckBox.UseVisualStyleBackColor = True
        '
        'ItalicCheckBox
        '
        Me.ItalicCheckBox.Location = New System.Drawing.Point(282, 350)
        Me.ItalicCheckBox.Name = "ItalicCheckBox"
        Me.ItalicCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.ItalicCheckBox.TabIndex = 10
        Me.ItalicCheckBox.UseVisualStyleBackColor = True
        '
        'UnderlineCheckBox
        '
        Me.UnderlineCheckBox.Location = New System.Drawing.Point(10, 378)
        Me.UnderlineCheckBox.Name = "UnderlineCheckBox"
        Me.UnderlineCheckBox.Size = New System.Drawing.Size(150, 22)
        Me.UnderlineCheckBox.TabIndex = 11
        Me.UnderlineCheckBox.UseVisualStyleBackColor = True
        '
        'ColorPanel
        '
        Me.ColorPanel.Controls.Add(Me.ColorSplitButton)
        Me.ColorPanel.Controls.Add(Me.ColorLabel)
        Me.ColorPanel.Controls.Add(Me.ColorHeadingUnderline)
        Me.ColorPanel.Location = New System.Drawing.Point(10, 406)
        Me.ColorPanel.Name = "ColorPanel"
        Me.ColorPanel.Size = New System.Drawing.Size(226, 76)
        Me.ColorPanel.TabIndex = 12
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.AnimationSpeed = 0
        Me.ColorSplitButton.ButtonCount = 36
        Me.ColorSplitButton.ButtonHeight = 30
        Me.ColorSplitButton.ButtonWidth = 30
        Me.ColorSplitButton.ColumnCount = 9
        Me.ColorSplitButton.CustomButtonShow = True
        Me.ColorSplitButton.Location = New System.Drawing.Point(126, 40)
        Me.ColorSplitButton.Name = "ColorSplitButton"
        Me.ColorSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplitButton.TabIndex = 0
        Me.ColorSplitButton.UseVisualStyleBackColor = True
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(10, 40)
        Me.ColorLabel.Name = "ColorLabel"
        Me.ColorLabel.Size = New System.Drawing.Size(110, 20)
        Me.ColorLabel.TabIndex = 1
        '
        'ColorHeadingUnderline
        '
        Me.ColorHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.ColorHeadingUnderline.Name = "ColorHeadingUnderline"
        Me.ColorHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.ColorHeadingUnderline.TabIndex = 2
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.PreviewBorderPanel)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 488)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(150, 66)
        Me.PreviewPanel.TabIndex = 13
        '
        'PreviewBorderPanel
        '
        Me.PreviewBorderPanel.Controls.Add(Me.PreviewLabel)
        Me.PreviewBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.PreviewBorderPanel.Name = "PreviewBorderPanel"
        Me.PreviewBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.PreviewBorderPanel.Size = New System.Drawing.Size(130, 40)
        Me.PreviewBorderPanel.TabIndex = 0
        '
        'PreviewLabel
        '
        Me.PreviewLabel.Location = New System.Drawing.Point(10, 10)
        Me.PreviewLabel.Name = "PreviewLabel"
        Me.PreviewLabel.Size = New System.Drawing.Size(110, 20)
        Me.PreviewLabel.TabIndex = 0
        '
        'SampleContainerPanel
        '
        Me.SampleContainerPanel.Location = New System.Drawing.Point(10, 560)
        Me.SampleContainerPanel.Name = "SampleContainerPanel"
        Me.SampleContainerPanel.Size = New System.Drawing.Size(60, 30)
        Me.SampleContainerPanel.TabIndex = 14
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(258, 638)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 1
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(354, 638)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'TextFormatFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(464, 674)
        Me.Controls.Add(Me.MainBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TextFormatFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.SampleContainerPanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorPanel.ResumeLayout(False)
        Me.TransparencyPanel.ResumeLayout(False)
        Me.SizePanel.ResumeLayout(False)
        Me.FontBorderPanel.ResumeLayout(False)
        Me.PreviewBorderPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.SecondBackPanel.ResumeLayout(False)
        Me.ColorBorderPanel.ResumeLayout(False)
        Me.MainBackPanel.ResumeLayout(False)
        CType(Me.FontSizeSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents FontNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FontNameLabel As GALVITRO2.LabelNC
    Friend WithEvents FontSizeLabel As GALVITRO2.LabelNC
    Friend WithEvents FontSizeSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents MainBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ColorBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewLabel As GALVITRO2.LabelNC
    Friend WithEvents SampleLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FontBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SizePanel As GALVITRO2.PanelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents BoldCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ItalicCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents UnderlineCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents FontHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SampleContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents ColorHeadingUnderline As GALVITRO2.HeadingUnderline
End Class
