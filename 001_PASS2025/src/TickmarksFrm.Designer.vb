<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TickmarksFrm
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
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.TickPanel = New GALVITRO2.PanelNC()
        Me.TickPreviewBox = New GALVITRO2.PictureBoxNC()
        Me.ColorPreviewBox = New GALVITRO2.PictureBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.HeaderBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.IconPictureBox = New GALVITRO2.PictureBoxNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.TickFillButton = New GALVITRO2.SplitButton()
        Me.FillLabel = New GALVITRO2.LabelNC()
        Me.FillRadio = New GALVITRO2.RadioButtonNC()
        Me.SolidRadio = New GALVITRO2.RadioButtonNC()
        Me.SpacingSpinBox = New GALVITRO2.SpinBoxNC()
        Me.OffsetLabel = New GALVITRO2.LabelNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpinBox = New GALVITRO2.SpinBoxNC()
        Me.EndRadio = New GALVITRO2.RadioButtonNC()
        Me.CenterRadio = New GALVITRO2.RadioButtonNC()
        Me.StartRadio = New GALVITRO2.RadioButtonNC()
        Me.ModeOptionsPanel = New GALVITRO2.PanelNC()
        Me.TopUnderline = New GALVITRO2.HeadingUnderline()
        Me.SectionPanelA = New GALVITRO2.PanelNC()
        Me.BottomUnderline = New GALVITRO2.HeadingUnderline()
        Me.SectionPanelB = New GALVITRO2.PanelNC()
        Me.SideUnderline = New GALVITRO2.HeadingUnderline()
        Me.SectionPanelC = New GALVITRO2.PanelNC()
        Me.NoneRadio = New GALVITRO2.RadioButtonNC()
        Me.PreviewPictureBox = New GALVITRO2.PictureBoxNC()
        Me.BorderPanelA = New GALVITRO2.PanelBlueBorder()
        Me.BorderPanelB = New GALVITRO2.PanelBlueBorder()
        Me.BorderPanelC = New GALVITRO2.PanelBlueBorder()
        Me.FormBackPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.TickPanel.SuspendLayout()
        Me.HeaderBorderPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.SpacingSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModeOptionsPanel.SuspendLayout()
        Me.SectionPanelA.SuspendLayout()
        Me.SectionPanelB.SuspendLayout()
        Me.SectionPanelC.SuspendLayout()
        Me.BorderPanelA.SuspendLayout()
        Me.BorderPanelB.SuspendLayout()
        Me.BorderPanelC.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.HeaderBorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(540, 874)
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
        'HeaderBorderPanel
        '
        Me.HeaderBorderPanel.Controls.Add(Me.ContentPanel)
        Me.HeaderBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderBorderPanel.Name = "HeaderBorderPanel"
        Me.HeaderBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.HeaderBorderPanel.Size = New System.Drawing.Size(540, 874)
        Me.HeaderBorderPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.OptionsPanel)
        Me.ContentPanel.Controls.Add(Me.TickPanel)
        Me.ContentPanel.Controls.Add(Me.ColorPreviewBox)
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.Controls.Add(Me.CaptionLabel)
        Me.ContentPanel.Controls.Add(Me.SidePanel)
        Me.ContentPanel.Controls.Add(Me.IconPictureBox)
        Me.ContentPanel.Controls.Add(Me.FillLabel)
        Me.ContentPanel.Controls.Add(Me.FillRadio)
        Me.ContentPanel.Controls.Add(Me.SolidRadio)
        Me.ContentPanel.Controls.Add(Me.SpacingSpinBox)
        Me.ContentPanel.Controls.Add(Me.OffsetLabel)
        Me.ContentPanel.Controls.Add(Me.WidthSpinBox)
        Me.ContentPanel.Controls.Add(Me.Label2)
        Me.ContentPanel.Controls.Add(Me.TransparencyLabel)
        Me.ContentPanel.Controls.Add(Me.TransparencySpinBox)
        Me.ContentPanel.Controls.Add(Me.EndRadio)
        Me.ContentPanel.Controls.Add(Me.CenterRadio)
        Me.ContentPanel.Controls.Add(Me.StartRadio)
        Me.ContentPanel.Controls.Add(Me.TopUnderline)
        Me.ContentPanel.Controls.Add(Me.SectionPanelA)
        Me.ContentPanel.Controls.Add(Me.BottomUnderline)
        Me.ContentPanel.Controls.Add(Me.SectionPanelB)
        Me.ContentPanel.Controls.Add(Me.SectionPanelC)
        Me.ContentPanel.Controls.Add(Me.NoneRadio)
        Me.ContentPanel.Controls.Add(Me.PreviewPictureBox)
        Me.ContentPanel.Controls.Add(Me.BorderPanelA)
        Me.ContentPanel.Controls.Add(Me.BorderPanelB)
        Me.ContentPanel.Controls.Add(Me.BorderPanelC)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(540, 874)
        Me.ContentPanel.TabIndex = 0
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.ModeOptionsPanel)
        Me.OptionsPanel.Location = New System.Drawing.Point(10, 70)
        Me.OptionsPanel.Name = "OptionsPanel"
        Me.OptionsPanel.Size = New System.Drawing.Size(80, 56)
        Me.OptionsPanel.TabIndex = 0
        '
        'ModeOptionsPanel
        '
        Me.ModeOptionsPanel.Location = New System.Drawing.Point(10, 10)
        Me.ModeOptionsPanel.Name = "ModeOptionsPanel"
        Me.ModeOptionsPanel.Size = New System.Drawing.Size(60, 30)
        Me.ModeOptionsPanel.TabIndex = 0
        '
        'TickPanel
        '
        Me.TickPanel.Controls.Add(Me.TickPreviewBox)
        Me.TickPanel.Controls.Add(Me.TickFillButton)
        Me.TickPanel.Location = New System.Drawing.Point(10, 132)
        Me.TickPanel.Name = "TickPanel"
        Me.TickPanel.Size = New System.Drawing.Size(176, 60)
        Me.TickPanel.TabIndex = 1
        '
        'TickPreviewBox
        '
        Me.TickPreviewBox.Location = New System.Drawing.Point(10, 10)
        Me.TickPreviewBox.Name = "TickPreviewBox"
        Me.TickPreviewBox.Size = New System.Drawing.Size(60, 40)
        Me.TickPreviewBox.TabIndex = 0
        '
        'TickFillButton
        '
        Me.TickFillButton.AnimationSpeed = 0
        Me.TickFillButton.Location = New System.Drawing.Point(76, 10)
        Me.TickFillButton.Name = "TickFillButton"
        Me.TickFillButton.Size = New System.Drawing.Size(90, 26)
        Me.TickFillButton.TabIndex = 1
        Me.TickFillButton.UseVisualStyleBackColor = True
        '
        'ColorPreviewBox
        '
        Me.ColorPreviewBox.Location = New System.Drawing.Point(10, 198)
        Me.ColorPreviewBox.Name = "ColorPreviewBox"
        Me.ColorPreviewBox.Size = New System.Drawing.Size(60, 40)
        Me.ColorPreviewBox.TabIndex = 2
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 244)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 3
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Location = New System.Drawing.Point(10, 270)
        Me.CaptionLabel.Name = "CaptionLabel"
        Me.CaptionLabel.Size = New System.Drawing.Size(110, 20)
        Me.CaptionLabel.TabIndex = 4
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.SideUnderline)
        Me.SidePanel.Location = New System.Drawing.Point(10, 296)
        Me.SidePanel.Name = "SidePanel"
        Me.SidePanel.Size = New System.Drawing.Size(60, 50)
        Me.SidePanel.TabIndex = 5
        '
        'SideUnderline
        '
        Me.SideUnderline.Location = New System.Drawing.Point(10, 10)
        Me.SideUnderline.Name = "SideUnderline"
        Me.SideUnderline.Size = New System.Drawing.Size(540, 24)
        Me.SideUnderline.TabIndex = 0
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Location = New System.Drawing.Point(10, 352)
        Me.IconPictureBox.Name = "IconPictureBox"
        Me.IconPictureBox.Size = New System.Drawing.Size(60, 40)
        Me.IconPictureBox.TabIndex = 6
        '
        'FillLabel
        '
        Me.FillLabel.Location = New System.Drawing.Point(10, 398)
        Me.FillLabel.Name = "FillLabel"
        Me.FillLabel.Size = New System.Drawing.Size(110, 20)
        Me.FillLabel.TabIndex = 7
        '
        'FillRadio
        '
        Me.FillRadio.Location = New System.Drawing.Point(126, 398)
        Me.FillRadio.Name = "FillRadio"
        Me.FillRadio.Size = New System.Drawing.Size(150, 22)
        Me.FillRadio.TabIndex = 8
        Me.FillRadio.UseVisualStyleBackColor = True
        '
        'SolidRadio
        '
        Me.SolidRadio.Location = New System.Drawing.Point(282, 398)
        Me.SolidRadio.Name = "SolidRadio"
        Me.SolidRadio.Size = New System.Drawing.Size(150, 22)
        Me.SolidRadio.TabIndex = 9
        Me.SolidRadio.UseVisualStyleBackColor = True
        '
        'SpacingSpinBox
        '
        Me.SpacingSpinBox.Location = New System.Drawing.Point(438, 398)
        Me.SpacingSpinBox.Name = "SpacingSpinBox"
        Me.SpacingSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.SpacingSpinBox.TabIndex = 10
        '
        'OffsetLabel
        '
        Me.OffsetLabel.Location = New System.Drawing.Point(10, 426)
        Me.OffsetLabel.Name = "OffsetLabel"
        Me.OffsetLabel.Size = New System.Drawing.Size(110, 20)
        Me.OffsetLabel.TabIndex = 11
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(126, 426)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 454)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 13
        '
        'TransparencyLabel
        '
        Me.TransparencyLabel.Location = New System.Drawing.Point(10, 480)
        Me.TransparencyLabel.Name = "TransparencyLabel"
        Me.TransparencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.TransparencyLabel.TabIndex = 14
        '
        'TransparencySpinBox
        '
        Me.TransparencySpinBox.Location = New System.Drawing.Point(126, 480)
        Me.TransparencySpinBox.Name = "TransparencySpinBox"
        Me.TransparencySpinBox.Size = New System.Drawing.Size(70, 22)
        Me.TransparencySpinBox.TabIndex = 15
        '
        'EndRadio
        '
        Me.EndRadio.Location = New System.Drawing.Point(202, 480)
        Me.EndRadio.Name = "EndRadio"
        Me.EndRadio.Size = New System.Drawing.Size(150, 22)
        Me.EndRadio.TabIndex = 16
        Me.EndRadio.UseVisualStyleBackColor = True
        '
        'CenterRadio
        '
        Me.CenterRadio.Location = New System.Drawing.Point(358, 480)
        Me.CenterRadio.Name = "CenterRadio"
        Me.CenterRadio.Size = New System.Drawing.Size(150, 22)
        Me.CenterRadio.TabIndex = 17
        Me.CenterRadio.UseVisualStyleBackColor = True
        '
        'StartRadio
        '
        Me.StartRadio.Location = New System.Drawing.Point(10, 508)
        Me.StartRadio.Name = "StartRadio"
        Me.StartRadio.Size = New System.Drawing.Size(150, 22)
        Me.StartRadio.TabIndex = 18
        Me.StartRadio.UseVisualStyleBackColor = True
        '
        'TopUnderline
        '
        Me.TopUnderline.Location = New System.Drawing.Point(10, 10)
        Me.TopUnderline.Name = "TopUnderline"
        Me.TopUnderline.Size = New System.Drawing.Size(540, 24)
        Me.TopUnderline.TabIndex = 19
        '
        'SectionPanelA
        '
        Me.SectionPanelA.Location = New System.Drawing.Point(10, 536)
        Me.SectionPanelA.Name = "SectionPanelA"
        Me.SectionPanelA.Size = New System.Drawing.Size(60, 30)
        Me.SectionPanelA.TabIndex = 20
        '
        'BottomUnderline
        '
        Me.BottomUnderline.Location = New System.Drawing.Point(10, 40)
        Me.BottomUnderline.Name = "BottomUnderline"
        Me.BottomUnderline.Size = New System.Drawing.Size(540, 24)
        Me.BottomUnderline.TabIndex = 21
        '
        'SectionPanelB
        '
        Me.SectionPanelB.Location = New System.Drawing.Point(10, 572)
        Me.SectionPanelB.Name = "SectionPanelB"
        Me.SectionPanelB.Size = New System.Drawing.Size(60, 30)
        Me.SectionPanelB.TabIndex = 22
        '
        'SectionPanelC
        '
        Me.SectionPanelC.Location = New System.Drawing.Point(10, 608)
        Me.SectionPanelC.Name = "SectionPanelC"
        Me.SectionPanelC.Size = New System.Drawing.Size(60, 30)
        Me.SectionPanelC.TabIndex = 23
        '
        'NoneRadio
        '
        Me.NoneRadio.Location = New System.Drawing.Point(10, 644)
        Me.NoneRadio.Name = "NoneRadio"
        Me.NoneRadio.Size = New System.Drawing.Size(150, 22)
        Me.NoneRadio.TabIndex = 24
        Me.NoneRadio.UseVisualStyleBackColor = True
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.Location = New System.Drawing.Point(166, 644)
        Me.PreviewPictureBox.Name = "PreviewPictureBox"
        Me.PreviewPictureBox.Size = New System.Drawing.Size(60, 40)
        Me.PreviewPictureBox.TabIndex = 25
        '
        'BorderPanelA
        '
        Me.BorderPanelA.Location = New System.Drawing.Point(10, 690)
        Me.BorderPanelA.Name = "BorderPanelA"
        Me.BorderPanelA.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanelA.Size = New System.Drawing.Size(60, 30)
        Me.BorderPanelA.TabIndex = 26
        '
        'BorderPanelB
        '
        Me.BorderPanelB.Location = New System.Drawing.Point(10, 726)
        Me.BorderPanelB.Name = "BorderPanelB"
        Me.BorderPanelB.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanelB.Size = New System.Drawing.Size(60, 30)
        Me.BorderPanelB.TabIndex = 27
        '
        'BorderPanelC
        '
        Me.BorderPanelC.Location = New System.Drawing.Point(10, 762)
        Me.BorderPanelC.Name = "BorderPanelC"
        Me.BorderPanelC.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanelC.Size = New System.Drawing.Size(60, 30)
        Me.BorderPanelC.TabIndex = 28
        '
        'TickmarksFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(540, 874)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TickmarksFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BorderPanelC.ResumeLayout(False)
        Me.BorderPanelB.ResumeLayout(False)
        Me.BorderPanelA.ResumeLayout(False)
        Me.SectionPanelC.ResumeLayout(False)
        Me.SectionPanelB.ResumeLayout(False)
        Me.SectionPanelA.ResumeLayout(False)
        Me.ModeOptionsPanel.ResumeLayout(False)
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpacingSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.SidePanel.ResumeLayout(False)
        Me.HeaderBorderPanel.ResumeLayout(False)
        Me.TickPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents TickPanel As GALVITRO2.PanelNC
    Friend WithEvents TickPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HeaderBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents IconPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents TickFillButton As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents FillRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SolidRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SpacingSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents EndRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents CenterRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents StartRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ModeOptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents TopUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionPanelA As GALVITRO2.PanelNC
    Friend WithEvents BottomUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionPanelB As GALVITRO2.PanelNC
    Friend WithEvents SideUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionPanelC As GALVITRO2.PanelNC
    Friend WithEvents NoneRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents PreviewPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents BorderPanelA As GALVITRO2.PanelBlueBorder
    Friend WithEvents BorderPanelB As GALVITRO2.PanelBlueBorder
    Friend WithEvents BorderPanelC As GALVITRO2.PanelBlueBorder

End Class
