<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CitationFrm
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
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.CitationBox = New GALVITRO2.TextBoxNC()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.BackPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.BorderPanel)
        Me.BackPanel.Controls.Add(Me.BottomPanel)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(458, 260)
        Me.BackPanel.TabIndex = 0
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(438, 200)
        Me.BorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.CitationBox)
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(436, 198)
        Me.ContentPanel.TabIndex = 0
        '
        'CitationBox
        '
        Me.CitationBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CitationBox.Location = New System.Drawing.Point(10, 34)
        Me.CitationBox.Multiline = True
        Me.CitationBox.Name = "CitationBox"
        Me.CitationBox.ReadOnly = True
        Me.CitationBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CitationBox.Size = New System.Drawing.Size(416, 154)
        Me.CitationBox.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TitleLabel.Location = New System.Drawing.Point(10, 10)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(416, 24)
        Me.TitleLabel.TabIndex = 1
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.OkButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(10, 210)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(438, 40)
        Me.BottomPanel.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(348, 10)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CitationFrm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(458, 260)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CitationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As Label
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CitationBox As GALVITRO2.TextBoxNC
End Class
