<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InformationFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.IconPictureBox = New GALVITRO2.PictureBoxNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.DoNotShowCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.YesButton = New GALVITRO2.ButtonNC()
        Me.NoButton = New GALVITRO2.ButtonNC()
        Me.BackPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.ContentPanel)
        Me.BackPanel.Controls.Add(Me.FooterPanel)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(420, 200)
        Me.BackPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.IconPictureBox)
        Me.ContentPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(10, 10)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(400, 140)
        Me.ContentPanel.TabIndex = 0
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Location = New System.Drawing.Point(10, 10)
        Me.IconPictureBox.Name = "IconPictureBox"
        Me.IconPictureBox.Size = New System.Drawing.Size(32, 32)
        Me.IconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconPictureBox.TabIndex = 0
        Me.IconPictureBox.TabStop = False
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.White
        Me.RichTextBox_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(52, 10)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.ReadOnly = True
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(338, 110)
        Me.RichTextBox_Notes.TabIndex = 1
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.DoNotShowCheckBox)
        Me.FooterPanel.Controls.Add(Me.ButtonPanel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 150)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(400, 40)
        Me.FooterPanel.TabIndex = 1
        '
        'DoNotShowCheckBox
        '
        Me.DoNotShowCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DoNotShowCheckBox.Location = New System.Drawing.Point(0, 12)
        Me.DoNotShowCheckBox.Name = "DoNotShowCheckBox"
        Me.DoNotShowCheckBox.Size = New System.Drawing.Size(200, 20)
        Me.DoNotShowCheckBox.TabIndex = 0
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.YesButton)
        Me.ButtonPanel.Controls.Add(Me.NoButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonPanel.Location = New System.Drawing.Point(210, 0)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(190, 40)
        Me.ButtonPanel.TabIndex = 1
        '
        'YesButton
        '
        Me.YesButton.Location = New System.Drawing.Point(4, 10)
        Me.YesButton.Name = "YesButton"
        Me.YesButton.Size = New System.Drawing.Size(90, 25)
        Me.YesButton.TabIndex = 0
        Me.YesButton.UseVisualStyleBackColor = True
        '
        'NoButton
        '
        Me.NoButton.Location = New System.Drawing.Point(100, 10)
        Me.NoButton.Name = "NoButton"
        Me.NoButton.Size = New System.Drawing.Size(90, 25)
        Me.NoButton.TabIndex = 1
        Me.NoButton.UseVisualStyleBackColor = True
        '
        'InformationFrm
        '
        Me.AcceptButton = Me.YesButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.NoButton
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InformationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents DoNotShowCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents YesButton As GALVITRO2.ButtonNC
    Friend WithEvents NoButton As GALVITRO2.ButtonNC
    Friend WithEvents IconPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
End Class
