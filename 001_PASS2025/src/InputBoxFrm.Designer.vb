<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputBoxFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.TextBoxN = New GALVITRO2.TextBoxNC()
        Me.CancelButton2 = New GALVITRO2.ButtonNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.BackPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.MainPanel)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(360, 80)
        Me.BackPanel.TabIndex = 0
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TextBoxN)
        Me.MainPanel.Controls.Add(Me.CancelButton2)
        Me.MainPanel.Controls.Add(Me.OkButton)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(10, 10)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(340, 60)
        Me.MainPanel.TabIndex = 0
        '
        'TextBoxN
        '
        Me.TextBoxN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxN.Location = New System.Drawing.Point(0, 0)
        Me.TextBoxN.Name = "TextBoxN"
        Me.TextBoxN.Size = New System.Drawing.Size(340, 20)
        Me.TextBoxN.TabIndex = 0
        '
        'CancelButton2
        '
        Me.CancelButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton2.Location = New System.Drawing.Point(154, 34)
        Me.CancelButton2.Name = "CancelButton2"
        Me.CancelButton2.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton2.TabIndex = 1
        Me.CancelButton2.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Enabled = False
        Me.OkButton.Location = New System.Drawing.Point(250, 34)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'InputBoxFrm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CancelButton2
        Me.ClientSize = New System.Drawing.Size(360, 80)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputBoxFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Private WithEvents TextBoxN As GALVITRO2.TextBoxNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton2 As GALVITRO2.ButtonNC
End Class
