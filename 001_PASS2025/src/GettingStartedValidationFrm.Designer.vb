<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GettingStartedValidationFrm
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
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.SecondButton = New GALVITRO2.ButtonOrange()
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.FirstButton = New GALVITRO2.ButtonOrange()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.RightPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.SecondButton)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightPanel.Location = New System.Drawing.Point(200, 0)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.RightPanel.Size = New System.Drawing.Size(200, 76)
        Me.RightPanel.TabIndex = 0
        '
        'SecondButton
        '
        Me.SecondButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.SecondButton.Location = New System.Drawing.Point(10, 10)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(180, 32)
        Me.SecondButton.TabIndex = 0
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.FirstButton)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.LeftPanel.Size = New System.Drawing.Size(200, 76)
        Me.LeftPanel.TabIndex = 1
        '
        'FirstButton
        '
        Me.FirstButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.FirstButton.Location = New System.Drawing.Point(10, 10)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(180, 32)
        Me.FirstButton.TabIndex = 0
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusLabel.Location = New System.Drawing.Point(0, 76)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.StatusLabel.Size = New System.Drawing.Size(400, 24)
        Me.StatusLabel.TabIndex = 2
        '
        'GettingStartedValidationFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(400, 100)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.RightPanel)
        Me.Controls.Add(Me.StatusLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GettingStartedValidationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.RightPanel.ResumeLayout(False)
        Me.RightPanel.PerformLayout()
        Me.LeftPanel.ResumeLayout(False)
        Me.LeftPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FirstButton As GALVITRO2.ButtonOrange
    Friend WithEvents SecondButton As GALVITRO2.ButtonOrange
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
End Class
