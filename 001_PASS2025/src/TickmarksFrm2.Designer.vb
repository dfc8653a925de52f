<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TickmarksFrm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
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
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.PreviewBox = New GALVITRO2.PictureBoxNC()
        Me.ThumbnailBox = New GALVITRO2.PictureBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.TitleBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.ShapePanel = New GALVITRO2.PanelNC()
        Me.FillPanel = New GALVITRO2.PanelNC()
        Me.ColorPreviewBox = New GALVITRO2.PictureBoxNC()
        Me.TransparencyPanel = New GALVITRO2.PanelNC()
        Me.FillSplitButton = New GALVITRO2.SplitButton()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.FirstRadioButton = New GALVITRO2.RadioButtonNC()
        Me.SecondRadioButton = New GALVITRO2.RadioButtonNC()
        Me.OffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OffsetLabel = New GALVITRO2.LabelNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.AngleLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpinBox = New GALVITRO2.SpinBoxNC()
        Me.EndRadioButton = New GALVITRO2.RadioButtonNC()
        Me.StartRadioButton = New GALVITRO2.RadioButtonNC()
        Me.CenterRadioButton = New GALVITRO2.RadioButtonNC()
        Me.ButtonsPanel = New GALVITRO2.PanelNC()
        Me.TitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.FirstSectionPanel = New GALVITRO2.PanelNC()
        Me.FirstSectionUnderline = New GALVITRO2.HeadingUnderline()
        Me.SecondSectionPanel = New GALVITRO2.PanelNC()
        Me.SecondSectionUnderline = New GALVITRO2.HeadingUnderline()
        Me.ThirdSectionPanel = New GALVITRO2.PanelNC()
        Me.ThirdRadioButton = New GALVITRO2.RadioButtonNC()
        Me.IconBox = New GALVITRO2.PictureBoxNC()
        Me.FirstBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ThirdBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FormBackPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.TitleBorderPanel.SuspendLayout()
        Me.ShapePanel.SuspendLayout()
        Me.FillPanel.SuspendLayout()
        Me.TransparencyPanel.SuspendLayout()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonsPanel.SuspendLayout()
        Me.FirstSectionPanel.SuspendLayout()
        Me.SecondSectionPanel.SuspendLayout()
        Me.ThirdSectionPanel.SuspendLayout()
        Me.FirstBorderPanel.SuspendLayout()
        Me.SecondBorderPanel.SuspendLayout()
        Me.ThirdBorderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.TitleBorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(464, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(444, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(258, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(354, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'TitleBorderPanel
        '
        Me.TitleBorderPanel.BackColor = System.Drawing.Color.White
        Me.TitleBorderPanel.Controls.Add(Me.HeaderPanel)
        Me.TitleBorderPanel.Controls.Add(Me.PreviewBox)
        Me.TitleBorderPanel.Controls.Add(Me.ThumbnailBox)
        Me.TitleBorderPanel.Controls.Add(Me.TitleLabel)
        Me.TitleBorderPanel.Controls.Add(Me.SubtitleLabel)
        Me.TitleBorderPanel.Controls.Add(Me.ShapePanel)
        Me.TitleBorderPanel.Controls.Add(Me.FillPanel)
        Me.TitleBorderPanel.Controls.Add(Me.ColorPreviewBox)
        Me.TitleBorderPanel.Controls.Add(Me.TransparencyPanel)
        Me.TitleBorderPanel.Controls.Add(Me.OffsetSpinBox)
        Me.TitleBorderPanel.Controls.Add(Me.OffsetLabel)
        Me.TitleBorderPanel.Controls.Add(Me.WidthSpinBox)
        Me.TitleBorderPanel.Controls.Add(Me.Label2)
        Me.TitleBorderPanel.Controls.Add(Me.AngleLabel)
        Me.TitleBorderPanel.Controls.Add(Me.EndRadioButton)
        Me.TitleBorderPanel.Controls.Add(Me.StartRadioButton)
        Me.TitleBorderPanel.Controls.Add(Me.CenterRadioButton)
        Me.TitleBorderPanel.Controls.Add(Me.ButtonsPanel)
        Me.TitleBorderPanel.Controls.Add(Me.TitleUnderline)
        Me.TitleBorderPanel.Controls.Add(Me.IconBox)
        Me.TitleBorderPanel.Controls.Add(Me.FirstBorderPanel)
        Me.TitleBorderPanel.Controls.Add(Me.SecondBorderPanel)
        Me.TitleBorderPanel.Controls.Add(Me.ThirdBorderPanel)
        Me.TitleBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleBorderPanel.Name = "TitleBorderPanel"
        Me.TitleBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TitleBorderPanel.Size = New System.Drawing.Size(464, 900)
        Me.TitleBorderPanel.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 40)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 0
        '
        'PreviewBox
        '
        Me.PreviewBox.Location = New System.Drawing.Point(10, 76)
        Me.PreviewBox.Name = "PreviewBox"
        Me.PreviewBox.Size = New System.Drawing.Size(60, 40)
        Me.PreviewBox.TabIndex = 1
        '
        'ThumbnailBox
        '
        Me.ThumbnailBox.Location = New System.Drawing.Point(76, 76)
        Me.ThumbnailBox.Name = "ThumbnailBox"
        Me.ThumbnailBox.Size = New System.Drawing.Size(60, 40)
        Me.ThumbnailBox.TabIndex = 2
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 122)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 3
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 148)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SubtitleLabel.TabIndex = 4
        '
        'ShapePanel
        '
        Me.ShapePanel.Location = New System.Drawing.Point(10, 174)
        Me.ShapePanel.Name = "ShapePanel"
        Me.ShapePanel.Size = New System.Drawing.Size(60, 30)
        Me.ShapePanel.TabIndex = 5
        '
        'FillPanel
        '
        Me.FillPanel.Controls.Add(Me.FillSplitButton)
        Me.FillPanel.Location = New System.Drawing.Point(10, 210)
        Me.FillPanel.Name = "FillPanel"
        Me.FillPanel.Size = New System.Drawing.Size(110, 46)
        Me.FillPanel.TabIndex = 6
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
        'ColorPreviewBox
        '
        Me.ColorPreviewBox.Location = New System.Drawing.Point(10, 262)
        Me.ColorPreviewBox.Name = "ColorPreviewBox"
        Me.ColorPreviewBox.Size = New System.Drawing.Size(60, 40)
        Me.ColorPreviewBox.TabIndex = 7
        '
        'TransparencyPanel
        '
        Me.TransparencyPanel.Controls.Add(Me.TransparencyLabel)
        Me.TransparencyPanel.Controls.Add(Me.TransparencySpinBox)
        Me.TransparencyPanel.Location = New System.Drawing.Point(10, 308)
        Me.TransparencyPanel.Name = "TransparencyPanel"
        Me.TransparencyPanel.Size = New System.Drawing.Size(206, 42)
        Me.TransparencyPanel.TabIndex = 8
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
        'OffsetSpinBox
        '
        Me.OffsetSpinBox.Location = New System.Drawing.Point(126, 356)
        Me.OffsetSpinBox.Name = "OffsetSpinBox"
        Me.OffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.OffsetSpinBox.TabIndex = 9
        '
        'OffsetLabel
        '
        Me.OffsetLabel.Location = New System.Drawing.Point(10, 356)
        Me.OffsetLabel.Name = "OffsetLabel"
        Me.OffsetLabel.Size = New System.Drawing.Size(110, 20)
        Me.OffsetLabel.TabIndex = 10
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(202, 356)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 384)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 12
        '
        'AngleLabel
        '
        Me.AngleLabel.Location = New System.Drawing.Point(10, 410)
        Me.AngleLabel.Name = "AngleLabel"
        Me.AngleLabel.Size = New System.Drawing.Size(110, 20)
        Me.AngleLabel.TabIndex = 13
        '
        'EndRadioButton
        '
        Me.EndRadioButton.Location = New System.Drawing.Point(126, 410)
        Me.EndRadioButton.Name = "EndRadioButton"
        Me.EndRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.EndRadioButton.TabIndex = 14
        Me.EndRadioButton.UseVisualStyleBackColor = True
        '
        'StartRadioButton
        '
        Me.StartRadioButton.Location = New System.Drawing.Point(282, 410)
        Me.StartRadioButton.Name = "StartRadioButton"
        Me.StartRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.StartRadioButton.TabIndex = 15
        Me.StartRadioButton.UseVisualStyleBackColor = True
        '
        'CenterRadioButton
        '
        Me.CenterRadioButton.Location = New System.Drawing.Point(10, 438)
        Me.CenterRadioButton.Name = "CenterRadioButton"
        Me.CenterRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.CenterRadioButton.TabIndex = 16
        Me.CenterRadioButton.UseVisualStyleBackColor = True
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Location = New System.Drawing.Point(10, 466)
        Me.ButtonsPanel.Name = "ButtonsPanel"
        Me.ButtonsPanel.Size = New System.Drawing.Size(60, 30)
        Me.ButtonsPanel.TabIndex = 17
        '
        'TitleUnderline
        '
        Me.TitleUnderline.Location = New System.Drawing.Point(10, 10)
        Me.TitleUnderline.Name = "TitleUnderline"
        Me.TitleUnderline.Size = New System.Drawing.Size(540, 24)
        Me.TitleUnderline.TabIndex = 18
        '
        'IconBox
        '
        Me.IconBox.Location = New System.Drawing.Point(10, 502)
        Me.IconBox.Name = "IconBox"
        Me.IconBox.Size = New System.Drawing.Size(60, 40)
        Me.IconBox.TabIndex = 19
        '
        'FirstBorderPanel
        '
        Me.FirstBorderPanel.Controls.Add(Me.FirstRadioButton)
        Me.FirstBorderPanel.Controls.Add(Me.FirstSectionPanel)
        Me.FirstBorderPanel.Location = New System.Drawing.Point(10, 548)
        Me.FirstBorderPanel.Name = "FirstBorderPanel"
        Me.FirstBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FirstBorderPanel.Size = New System.Drawing.Size(170, 104)
        Me.FirstBorderPanel.TabIndex = 20
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.Location = New System.Drawing.Point(10, 10)
        Me.FirstRadioButton.Name = "FirstRadioButton"
        Me.FirstRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.FirstRadioButton.TabIndex = 0
        Me.FirstRadioButton.UseVisualStyleBackColor = True
        '
        'FirstSectionPanel
        '
        Me.FirstSectionPanel.Controls.Add(Me.FirstSectionUnderline)
        Me.FirstSectionPanel.Location = New System.Drawing.Point(10, 38)
        Me.FirstSectionPanel.Name = "FirstSectionPanel"
        Me.FirstSectionPanel.Size = New System.Drawing.Size(60, 50)
        Me.FirstSectionPanel.TabIndex = 1
        '
        'FirstSectionUnderline
        '
        Me.FirstSectionUnderline.Location = New System.Drawing.Point(10, 10)
        Me.FirstSectionUnderline.Name = "FirstSectionUnderline"
        Me.FirstSectionUnderline.Size = New System.Drawing.Size(540, 24)
        Me.FirstSectionUnderline.TabIndex = 0
        '
        'SecondBorderPanel
        '
        Me.SecondBorderPanel.Controls.Add(Me.SecondRadioButton)
        Me.SecondBorderPanel.Controls.Add(Me.SecondSectionPanel)
        Me.SecondBorderPanel.Location = New System.Drawing.Point(10, 658)
        Me.SecondBorderPanel.Name = "SecondBorderPanel"
        Me.SecondBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SecondBorderPanel.Size = New System.Drawing.Size(170, 104)
        Me.SecondBorderPanel.TabIndex = 21
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.Location = New System.Drawing.Point(10, 10)
        Me.SecondRadioButton.Name = "SecondRadioButton"
        Me.SecondRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.SecondRadioButton.TabIndex = 0
        Me.SecondRadioButton.UseVisualStyleBackColor = True
        '
        'SecondSectionPanel
        '
        Me.SecondSectionPanel.Controls.Add(Me.SecondSectionUnderline)
        Me.SecondSectionPanel.Location = New System.Drawing.Point(10, 38)
        Me.SecondSectionPanel.Name = "SecondSectionPanel"
        Me.SecondSectionPanel.Size = New System.Drawing.Size(60, 50)
        Me.SecondSectionPanel.TabIndex = 1
        '
        'SecondSectionUnderline
        '
        Me.SecondSectionUnderline.Location = New System.Drawing.Point(10, 10)
        Me.SecondSectionUnderline.Name = "SecondSectionUnderline"
        Me.SecondSectionUnderline.Size = New System.Drawing.Size(540, 24)
        Me.SecondSectionUnderline.TabIndex = 0
        '
        'ThirdBorderPanel
        '
        Me.ThirdBorderPanel.Controls.Add(Me.ThirdSectionPanel)
        Me.ThirdBorderPanel.Controls.Add(Me.ThirdRadioButton)
        Me.ThirdBorderPanel.Location = New System.Drawing.Point(10, 768)
        Me.ThirdBorderPanel.Name = "ThirdBorderPanel"
        Me.ThirdBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ThirdBorderPanel.Size = New System.Drawing.Size(170, 78)
        Me.ThirdBorderPanel.TabIndex = 22
        '
        'ThirdSectionPanel
        '
        Me.ThirdSectionPanel.Location = New System.Drawing.Point(10, 10)
        Me.ThirdSectionPanel.Name = "ThirdSectionPanel"
        Me.ThirdSectionPanel.Size = New System.Drawing.Size(60, 30)
        Me.ThirdSectionPanel.TabIndex = 0
        '
        'ThirdRadioButton
        '
        Me.ThirdRadioButton.Location = New System.Drawing.Point(10, 46)
        Me.ThirdRadioButton.Name = "ThirdRadioButton"
        Me.ThirdRadioButton.Size = New System.Drawing.Size(150, 22)
        Me.ThirdRadioButton.TabIndex = 1
        Me.ThirdRadioButton.UseVisualStyleBackColor = True
        '
        'TickmarksFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(464, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TickmarksFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ThirdBorderPanel.ResumeLayout(False)
        Me.SecondBorderPanel.ResumeLayout(False)
        Me.FirstBorderPanel.ResumeLayout(False)
        Me.ThirdSectionPanel.ResumeLayout(False)
        Me.SecondSectionPanel.ResumeLayout(False)
        Me.FirstSectionPanel.ResumeLayout(False)
        Me.ButtonsPanel.ResumeLayout(False)
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransparencyPanel.ResumeLayout(False)
        Me.FillPanel.ResumeLayout(False)
        Me.ShapePanel.ResumeLayout(False)
        Me.TitleBorderPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ThumbnailBox As GALVITRO2.PictureBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents TitleBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ShapePanel As GALVITRO2.PanelNC
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents FirstRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents SecondRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents AngleLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents EndRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents StartRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents CenterRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents FirstSectionPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstSectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SecondSectionPanel As GALVITRO2.PanelNC
    Friend WithEvents SecondSectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents ThirdSectionPanel As GALVITRO2.PanelNC
    Friend WithEvents ThirdRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents IconBox As GALVITRO2.PictureBoxNC
    Friend WithEvents FirstBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ThirdBorderPanel As GALVITRO2.PanelBlueBorder
End Class
