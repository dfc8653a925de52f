Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RegistrationFrm
    Inherits Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.MessageLabel = New GALVITRO2.LabelNC()
        Me.CaptionLabel2 = New GALVITRO2.LabelNC()
        Me.LicenseKeyBox2 = New GALVITRO2.TextBoxNC()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.AccentBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.TermsTextBox = New System.Windows.Forms.RichTextBox()
        Me.NoteLabel = New GALVITRO2.LabelNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.DetailLabel = New GALVITRO2.LabelNC()
        Me.InfoLabel2 = New GALVITRO2.LabelNC()
        Me.SupportLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.LogoPictureBox = New GALVITRO2.PictureBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.SecondaryButton2 = New GALVITRO2.ButtonNC()
        Me.ExtraButton2 = New GALVITRO2.ButtonNC()
        Me.ActionButton = New GALVITRO2.ButtonNC()
        Me.ActivateButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.AccentBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(518, 450)
        Me.FormBackPanel.TabIndex = 0
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Controls.Add(Me.HeaderPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(498, 390)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.MessageLabel)
        Me.ContentPanel.Controls.Add(Me.CaptionLabel2)
        Me.ContentPanel.Controls.Add(Me.LicenseKeyBox2)
        Me.ContentPanel.Controls.Add(Me.HintLabel)
        Me.ContentPanel.Controls.Add(Me.AccentBorderPanel)
        Me.ContentPanel.Controls.Add(Me.NoteLabel)
        Me.ContentPanel.Controls.Add(Me.StatusLabel)
        Me.ContentPanel.Controls.Add(Me.DetailLabel)
        Me.ContentPanel.Controls.Add(Me.InfoLabel2)
        Me.ContentPanel.Controls.Add(Me.SupportLinkLabel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 65)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(496, 324)
        Me.ContentPanel.TabIndex = 0
        '
        'MessageLabel
        '
        Me.MessageLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MessageLabel.Location = New System.Drawing.Point(10, 6)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(476, 32)
        Me.MessageLabel.TabIndex = 0
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.Location = New System.Drawing.Point(10, 48)
        Me.CaptionLabel2.Name = "CaptionLabel2"
        Me.CaptionLabel2.Size = New System.Drawing.Size(120, 16)
        Me.CaptionLabel2.TabIndex = 1
        '
        'LicenseKeyBox2
        '
        Me.LicenseKeyBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LicenseKeyBox2.Location = New System.Drawing.Point(136, 46)
        Me.LicenseKeyBox2.Name = "LicenseKeyBox2"
        Me.LicenseKeyBox2.Size = New System.Drawing.Size(350, 20)
        Me.LicenseKeyBox2.TabIndex = 2
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.Location = New System.Drawing.Point(136, 70)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(350, 16)
        Me.HintLabel.TabIndex = 3
        '
        'AccentBorderPanel
        '
        Me.AccentBorderPanel.Controls.Add(Me.TermsTextBox)
        Me.AccentBorderPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AccentBorderPanel.Location = New System.Drawing.Point(10, 92)
        Me.AccentBorderPanel.Name = "AccentBorderPanel"
        Me.AccentBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.AccentBorderPanel.Size = New System.Drawing.Size(476, 110)
        Me.AccentBorderPanel.TabIndex = 4
        '
        'TermsTextBox
        '
        Me.TermsTextBox.BackColor = System.Drawing.Color.White
        Me.TermsTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TermsTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TermsTextBox.Location = New System.Drawing.Point(1, 1)
        Me.TermsTextBox.Name = "TermsTextBox"
        Me.TermsTextBox.ReadOnly = True
        Me.TermsTextBox.Size = New System.Drawing.Size(474, 108)
        Me.TermsTextBox.TabIndex = 0
        '
        'NoteLabel
        '
        Me.NoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteLabel.Location = New System.Drawing.Point(10, 210)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(476, 16)
        Me.NoteLabel.TabIndex = 5
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Location = New System.Drawing.Point(10, 230)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(476, 16)
        Me.StatusLabel.TabIndex = 6
        '
        'DetailLabel
        '
        Me.DetailLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailLabel.Location = New System.Drawing.Point(10, 250)
        Me.DetailLabel.Name = "DetailLabel"
        Me.DetailLabel.Size = New System.Drawing.Size(476, 16)
        Me.DetailLabel.TabIndex = 7
        '
        'InfoLabel2
        '
        Me.InfoLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLabel2.Location = New System.Drawing.Point(10, 270)
        Me.InfoLabel2.Name = "InfoLabel2"
        Me.InfoLabel2.Size = New System.Drawing.Size(476, 16)
        Me.InfoLabel2.TabIndex = 8
        '
        'SupportLinkLabel
        '
        Me.SupportLinkLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SupportLinkLabel.Location = New System.Drawing.Point(10, 290)
        Me.SupportLinkLabel.Name = "SupportLinkLabel"
        Me.SupportLinkLabel.Size = New System.Drawing.Size(476, 16)
        Me.SupportLinkLabel.TabIndex = 9
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Controls.Add(Me.SubtitleLabel)
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(1, 1)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(496, 64)
        Me.HeaderPanel.TabIndex = 1
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Location = New System.Drawing.Point(10, 8)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(48, 48)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.Location = New System.Drawing.Point(68, 10)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(418, 20)
        Me.TitleLabel.TabIndex = 1
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubtitleLabel.Location = New System.Drawing.Point(68, 34)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(418, 16)
        Me.SubtitleLabel.TabIndex = 2
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.SecondaryButton2)
        Me.FooterPanel.Controls.Add(Me.ExtraButton2)
        Me.FooterPanel.Controls.Add(Me.ActionButton)
        Me.FooterPanel.Controls.Add(Me.ActivateButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 400)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(498, 40)
        Me.FooterPanel.TabIndex = 1
        '
        'SecondaryButton2
        '
        Me.SecondaryButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SecondaryButton2.Location = New System.Drawing.Point(0, 10)
        Me.SecondaryButton2.Name = "SecondaryButton2"
        Me.SecondaryButton2.Size = New System.Drawing.Size(90, 25)
        Me.SecondaryButton2.TabIndex = 0
        Me.SecondaryButton2.UseVisualStyleBackColor = True
        '
        'ExtraButton2
        '
        Me.ExtraButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExtraButton2.Location = New System.Drawing.Point(96, 10)
        Me.ExtraButton2.Name = "ExtraButton2"
        Me.ExtraButton2.Size = New System.Drawing.Size(90, 25)
        Me.ExtraButton2.TabIndex = 1
        Me.ExtraButton2.UseVisualStyleBackColor = True
        '
        'ActionButton
        '
        Me.ActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActionButton.Location = New System.Drawing.Point(212, 10)
        Me.ActionButton.Name = "ActionButton"
        Me.ActionButton.Size = New System.Drawing.Size(90, 25)
        Me.ActionButton.TabIndex = 2
        Me.ActionButton.UseVisualStyleBackColor = True
        '
        'ActivateButton
        '
        Me.ActivateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActivateButton.Location = New System.Drawing.Point(308, 10)
        Me.ActivateButton.Name = "ActivateButton"
        Me.ActivateButton.Size = New System.Drawing.Size(90, 25)
        Me.ActivateButton.TabIndex = 3
        Me.ActivateButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(404, 10)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'RegistrationFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(518, 450)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RegistrationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FormBackPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.AccentBorderPanel.ResumeLayout(False)
        Me.AccentBorderPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As PanelFormBack
    Friend WithEvents BlueBorderPanel As PanelBlueBorder
    Friend WithEvents HeaderPanel As PanelNC
    Friend WithEvents ContentPanel As Panel
    Friend WithEvents ActionButton As ButtonNC
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents LicenseKeyBox2 As TextBoxNC
    Friend WithEvents TitleLabel As LabelNC
    Friend WithEvents SubtitleLabel As LabelNC
    Friend WithEvents MessageLabel As LabelNC
    Friend WithEvents LogoPictureBox As PictureBoxNC
    Friend WithEvents AccentBorderPanel As PanelBlueBorder
    Friend WithEvents TermsTextBox As RichTextBox
    Friend WithEvents NoteLabel As LabelNC
    Friend WithEvents SupportLinkLabel As LinkLabel
    Friend WithEvents StatusLabel As LabelNC
    Friend WithEvents DetailLabel As LabelNC
    Friend WithEvents HintLabel As LabelNC
    Friend WithEvents CaptionLabel2 As LabelNC
    Friend WithEvents CancelButton As ButtonNC
    Friend WithEvents ActivateButton As ButtonNC
    Friend WithEvents SecondaryButton2 As ButtonNC
    Friend WithEvents ExtraButton2 As ButtonNC
    Friend WithEvents InfoLabel2 As LabelNC
End Class
