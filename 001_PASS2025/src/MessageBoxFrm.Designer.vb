<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageBoxFrm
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
        Me.BodyPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.IconPicture = New GALVITRO2.PictureBoxNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.YesButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BodyPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BodyPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(440, 190)
        Me.FormBackPanel.TabIndex = 0
        '
        'BodyPanel
        '
        Me.BodyPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.BodyPanel.Controls.Add(Me.HeaderPanel)
        Me.BodyPanel.BackColor = System.Drawing.Color.White
        Me.BodyPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BodyPanel.Location = New System.Drawing.Point(10, 10)
        Me.BodyPanel.Name = "BodyPanel"
        Me.BodyPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.BodyPanel.Size = New System.Drawing.Size(420, 130)
        Me.BodyPanel.TabIndex = 0
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.White
        Me.RichTextBox_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(58, 10)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.ReadOnly = True
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(352, 110)
        Me.RichTextBox_Notes.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.IconPicture)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 10)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(48, 110)
        Me.HeaderPanel.TabIndex = 1
        '
        'IconPicture
        '
        Me.IconPicture.Location = New System.Drawing.Point(0, 0)
        Me.IconPicture.Name = "IconPicture"
        Me.IconPicture.Size = New System.Drawing.Size(32, 32)
        Me.IconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconPicture.TabIndex = 0
        Me.IconPicture.TabStop = False
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.YesButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 140)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(420, 40)
        Me.FooterPanel.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(132, 10)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'YesButton
        '
        Me.YesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YesButton.Location = New System.Drawing.Point(228, 10)
        Me.YesButton.Name = "YesButton"
        Me.YesButton.Size = New System.Drawing.Size(90, 25)
        Me.YesButton.TabIndex = 1
        Me.YesButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(324, 10)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'MessageBoxFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(440, 190)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MessageBoxFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FormBackPanel.ResumeLayout(False)
        Me.BodyPanel.ResumeLayout(False)
        Me.BodyPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.IconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BodyPanel As GALVITRO2.PanelNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents IconPicture As GALVITRO2.PictureBoxNC
    Friend WithEvents RichTextBox_Notes As RichTextBox
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents YesButton As GALVITRO2.ButtonNC
End Class
