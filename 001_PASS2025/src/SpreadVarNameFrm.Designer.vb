<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SpreadVarNameFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (Me.components Is Nothing) Then
                    Me.components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.InputPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.NameTextBox = New GALVITRO2.TextBoxNC()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.ReferenceTextBox = New GALVITRO2.TextBoxNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.ClearButton = New GALVITRO2.ButtonNC()
        Me.HelpButton = New GALVITRO2.ButtonNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.BackPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.InputPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.BorderPanel)
        Me.BackPanel.Controls.Add(Me.HelpButton)
        Me.BackPanel.Controls.Add(Me.ApplyButton)
        Me.BackPanel.Controls.Add(Me.OkButton)
        Me.BackPanel.Controls.Add(Me.CancelButton)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(420, 175)
        Me.BackPanel.TabIndex = 0
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(400, 120)
        Me.BorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.InputPanel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(398, 118)
        Me.ContentPanel.TabIndex = 0
        '
        'InputPanel
        '
        Me.InputPanel.Controls.Add(Me.TitleLabel)
        Me.InputPanel.Controls.Add(Me.NameTextBox)
        Me.InputPanel.Controls.Add(Me.HintLabel)
        Me.InputPanel.Controls.Add(Me.ReferenceTextBox)
        Me.InputPanel.Controls.Add(Me.BrowseButton)
        Me.InputPanel.Controls.Add(Me.ClearButton)
        Me.InputPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputPanel.Location = New System.Drawing.Point(10, 10)
        Me.InputPanel.Name = "InputPanel"
        Me.InputPanel.Size = New System.Drawing.Size(378, 98)
        Me.InputPanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(378, 16)
        Me.TitleLabel.TabIndex = 0
        '
        'NameTextBox
        '
        Me.NameTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameTextBox.Location = New System.Drawing.Point(0, 20)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(378, 20)
        Me.NameTextBox.TabIndex = 1
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.Location = New System.Drawing.Point(0, 44)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(378, 16)
        Me.HintLabel.TabIndex = 2
        '
        'ReferenceTextBox
        '
        Me.ReferenceTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReferenceTextBox.Location = New System.Drawing.Point(0, 68)
        Me.ReferenceTextBox.Name = "ReferenceTextBox"
        Me.ReferenceTextBox.Size = New System.Drawing.Size(250, 20)
        Me.ReferenceTextBox.TabIndex = 3
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Location = New System.Drawing.Point(256, 66)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(60, 25)
        Me.BrowseButton.TabIndex = 4
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClearButton.Location = New System.Drawing.Point(320, 66)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(58, 25)
        Me.ClearButton.TabIndex = 5
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.Location = New System.Drawing.Point(10, 140)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(90, 25)
        Me.HelpButton.TabIndex = 1
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(128, 140)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 25)
        Me.ApplyButton.TabIndex = 2
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(224, 140)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 3
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(320, 140)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SpreadVarNameFrm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(420, 175)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SpreadVarNameFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.BackPanel.PerformLayout()
        Me.BorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.InputPanel.ResumeLayout(False)
        Me.InputPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents NameTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents InputPanel As GALVITRO2.PanelNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents ReferenceTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ClearButton As GALVITRO2.ButtonNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
End Class
