<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutFrm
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.CompanyLabel = New GALVITRO2.LabelNC()
        Me.AuthorLabel = New GALVITRO2.LabelNC()
        Me.CopyrightLabel = New GALVITRO2.LabelNC()
        Me.SerialLabel = New GALVITRO2.LabelNC()
        Me.LicenseLabel = New GALVITRO2.LabelNC()
        Me.DateLabel = New GALVITRO2.LabelNC()
        Me.ContactLabel = New GALVITRO2.LabelNC()
        Me.WebLabel = New GALVITRO2.LabelNC()
        Me.NoteLabel = New GALVITRO2.LabelNC()
        Me.DescriptionTextBox = New GALVITRO2.TextBoxNC()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.LogoPictureBox = New GALVITRO2.PictureBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.ProductLabel = New GALVITRO2.LabelNC()
        Me.VersionLabel = New GALVITRO2.LabelNC()
        Me.IconPictureBox = New GALVITRO2.PictureBoxNC()
        Me.ButtonsPanel = New System.Windows.Forms.Panel()
        Me.ContactButton = New GALVITRO2.ButtonNC()
        Me.CheckUpdateButton = New GALVITRO2.ButtonNC()
        Me.WebsiteButton = New GALVITRO2.ButtonNC()
        Me.ChangelogButton = New GALVITRO2.ButtonNC()
        Me.ManualButton = New GALVITRO2.ButtonNC()
        Me.UpdateButton = New GALVITRO2.ButtonNC()
        Me.PurchaseButton = New GALVITRO2.ButtonNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonsPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(480, 480)
        Me.FormBackPanel.TabIndex = 0
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Controls.Add(Me.HeaderPanel)
        Me.BlueBorderPanel.Controls.Add(Me.ButtonsPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(460, 420)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.CompanyLabel)
        Me.ContentPanel.Controls.Add(Me.AuthorLabel)
        Me.ContentPanel.Controls.Add(Me.CopyrightLabel)
        Me.ContentPanel.Controls.Add(Me.SerialLabel)
        Me.ContentPanel.Controls.Add(Me.LicenseLabel)
        Me.ContentPanel.Controls.Add(Me.DateLabel)
        Me.ContentPanel.Controls.Add(Me.ContactLabel)
        Me.ContentPanel.Controls.Add(Me.WebLabel)
        Me.ContentPanel.Controls.Add(Me.NoteLabel)
        Me.ContentPanel.Controls.Add(Me.DescriptionTextBox)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 65)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(458, 286)
        Me.ContentPanel.TabIndex = 0
        '
        'CompanyLabel
        '
        Me.CompanyLabel.Location = New System.Drawing.Point(10, 8)
        Me.CompanyLabel.Name = "CompanyLabel"
        Me.CompanyLabel.Size = New System.Drawing.Size(436, 16)
        Me.CompanyLabel.TabIndex = 0
        '
        'AuthorLabel
        '
        Me.AuthorLabel.Location = New System.Drawing.Point(10, 26)
        Me.AuthorLabel.Name = "AuthorLabel"
        Me.AuthorLabel.Size = New System.Drawing.Size(436, 16)
        Me.AuthorLabel.TabIndex = 1
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.Location = New System.Drawing.Point(10, 44)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.Size = New System.Drawing.Size(436, 16)
        Me.CopyrightLabel.TabIndex = 2
        '
        'SerialLabel
        '
        Me.SerialLabel.Location = New System.Drawing.Point(10, 62)
        Me.SerialLabel.Name = "SerialLabel"
        Me.SerialLabel.Size = New System.Drawing.Size(436, 16)
        Me.SerialLabel.TabIndex = 3
        '
        'LicenseLabel
        '
        Me.LicenseLabel.Location = New System.Drawing.Point(10, 80)
        Me.LicenseLabel.Name = "LicenseLabel"
        Me.LicenseLabel.Size = New System.Drawing.Size(436, 16)
        Me.LicenseLabel.TabIndex = 4
        '
        'DateLabel
        '
        Me.DateLabel.Location = New System.Drawing.Point(10, 98)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.Size = New System.Drawing.Size(436, 16)
        Me.DateLabel.TabIndex = 5
        '
        'ContactLabel
        '
        Me.ContactLabel.Location = New System.Drawing.Point(10, 116)
        Me.ContactLabel.Name = "ContactLabel"
        Me.ContactLabel.Size = New System.Drawing.Size(436, 16)
        Me.ContactLabel.TabIndex = 6
        '
        'WebLabel
        '
        Me.WebLabel.Location = New System.Drawing.Point(10, 134)
        Me.WebLabel.Name = "WebLabel"
        Me.WebLabel.Size = New System.Drawing.Size(436, 16)
        Me.WebLabel.TabIndex = 7
        '
        'NoteLabel
        '
        Me.NoteLabel.Location = New System.Drawing.Point(10, 152)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(436, 16)
        Me.NoteLabel.TabIndex = 8
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionTextBox.Location = New System.Drawing.Point(10, 174)
        Me.DescriptionTextBox.Multiline = True
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.ReadOnly = True
        Me.DescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DescriptionTextBox.Size = New System.Drawing.Size(436, 90)
        Me.DescriptionTextBox.TabIndex = 9
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Controls.Add(Me.ProductLabel)
        Me.HeaderPanel.Controls.Add(Me.VersionLabel)
        Me.HeaderPanel.Controls.Add(Me.IconPictureBox)
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(1, 1)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(458, 64)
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
        Me.TitleLabel.Location = New System.Drawing.Point(68, 8)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(340, 18)
        Me.TitleLabel.TabIndex = 1
        '
        'ProductLabel
        '
        Me.ProductLabel.Location = New System.Drawing.Point(68, 26)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(340, 16)
        Me.ProductLabel.TabIndex = 2
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(68, 42)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(340, 16)
        Me.VersionLabel.TabIndex = 3
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IconPictureBox.Location = New System.Drawing.Point(414, 8)
        Me.IconPictureBox.Name = "IconPictureBox"
        Me.IconPictureBox.Size = New System.Drawing.Size(32, 32)
        Me.IconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconPictureBox.TabIndex = 4
        Me.IconPictureBox.TabStop = False
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.Add(Me.ContactButton)
        Me.ButtonsPanel.Controls.Add(Me.CheckUpdateButton)
        Me.ButtonsPanel.Controls.Add(Me.WebsiteButton)
        Me.ButtonsPanel.Controls.Add(Me.ChangelogButton)
        Me.ButtonsPanel.Controls.Add(Me.ManualButton)
        Me.ButtonsPanel.Controls.Add(Me.UpdateButton)
        Me.ButtonsPanel.Controls.Add(Me.PurchaseButton)
        Me.ButtonsPanel.BackColor = System.Drawing.Color.White
        Me.ButtonsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonsPanel.Location = New System.Drawing.Point(1, 351)
        Me.ButtonsPanel.Name = "ButtonsPanel"
        Me.ButtonsPanel.Size = New System.Drawing.Size(458, 68)
        Me.ButtonsPanel.TabIndex = 2
        '
        'ContactButton
        '
        Me.ContactButton.Location = New System.Drawing.Point(10, 6)
        Me.ContactButton.Name = "ContactButton"
        Me.ContactButton.Size = New System.Drawing.Size(105, 25)
        Me.ContactButton.TabIndex = 0
        Me.ContactButton.UseVisualStyleBackColor = True
        '
        'CheckUpdateButton
        '
        Me.CheckUpdateButton.Location = New System.Drawing.Point(120, 6)
        Me.CheckUpdateButton.Name = "CheckUpdateButton"
        Me.CheckUpdateButton.Size = New System.Drawing.Size(105, 25)
        Me.CheckUpdateButton.TabIndex = 1
        Me.CheckUpdateButton.UseVisualStyleBackColor = True
        '
        'WebsiteButton
        '
        Me.WebsiteButton.Location = New System.Drawing.Point(230, 6)
        Me.WebsiteButton.Name = "WebsiteButton"
        Me.WebsiteButton.Size = New System.Drawing.Size(105, 25)
        Me.WebsiteButton.TabIndex = 2
        Me.WebsiteButton.UseVisualStyleBackColor = True
        '
        'ChangelogButton
        '
        Me.ChangelogButton.Location = New System.Drawing.Point(340, 6)
        Me.ChangelogButton.Name = "ChangelogButton"
        Me.ChangelogButton.Size = New System.Drawing.Size(105, 25)
        Me.ChangelogButton.TabIndex = 3
        Me.ChangelogButton.UseVisualStyleBackColor = True
        '
        'ManualButton
        '
        Me.ManualButton.Location = New System.Drawing.Point(10, 36)
        Me.ManualButton.Name = "ManualButton"
        Me.ManualButton.Size = New System.Drawing.Size(105, 25)
        Me.ManualButton.TabIndex = 4
        Me.ManualButton.UseVisualStyleBackColor = True
        '
        'UpdateButton
        '
        Me.UpdateButton.Location = New System.Drawing.Point(120, 36)
        Me.UpdateButton.Name = "UpdateButton"
        Me.UpdateButton.Size = New System.Drawing.Size(105, 25)
        Me.UpdateButton.TabIndex = 5
        Me.UpdateButton.UseVisualStyleBackColor = True
        '
        'PurchaseButton
        '
        Me.PurchaseButton.Location = New System.Drawing.Point(230, 36)
        Me.PurchaseButton.Name = "PurchaseButton"
        Me.PurchaseButton.Size = New System.Drawing.Size(105, 25)
        Me.PurchaseButton.TabIndex = 6
        Me.PurchaseButton.UseVisualStyleBackColor = True
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.CloseButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 430)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(460, 40)
        Me.FooterPanel.TabIndex = 1
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(368, 10)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 25)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'AboutFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(480, 480)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FormBackPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonsPanel.ResumeLayout(False)
        Me.ButtonsPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents LogoPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ContactButton As GALVITRO2.ButtonNC
    Friend WithEvents CheckUpdateButton As GALVITRO2.ButtonNC
    Friend WithEvents WebsiteButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents VersionLabel As GALVITRO2.LabelNC
    Friend WithEvents ChangelogButton As GALVITRO2.ButtonNC
    Friend WithEvents ManualButton As GALVITRO2.ButtonNC
    Friend WithEvents UpdateButton As GALVITRO2.ButtonNC
    Friend WithEvents AuthorLabel As GALVITRO2.LabelNC
    Friend WithEvents CopyrightLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ProductLabel As GALVITRO2.LabelNC
    Friend WithEvents CompanyLabel As GALVITRO2.LabelNC
    Friend WithEvents SerialLabel As GALVITRO2.LabelNC
    Friend WithEvents PurchaseButton As GALVITRO2.ButtonNC
    Friend WithEvents NoteLabel As GALVITRO2.LabelNC
    Friend WithEvents LicenseLabel As GALVITRO2.LabelNC
    Friend WithEvents ContactLabel As GALVITRO2.LabelNC
    Friend WithEvents WebLabel As GALVITRO2.LabelNC
    Friend WithEvents DateLabel As GALVITRO2.LabelNC
    Friend WithEvents IconPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ButtonsPanel As System.Windows.Forms.Panel
End Class
