<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ExitWindowFrm
    Inherits System.Windows.Forms.Form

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
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.MessageLabel = New GALVITRO2.LabelNC()
        Me.DontAskCheckBox = New GALVITRO2.CheckBoxNC()
        Me.ConfirmButton = New GALVITRO2.ButtonNC()
        Me.NoButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.BackPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.MessageLabel)
        Me.BackPanel.Controls.Add(Me.DontAskCheckBox)
        Me.BackPanel.Controls.Add(Me.ConfirmButton)
        Me.BackPanel.Controls.Add(Me.NoButton)
        Me.BackPanel.Controls.Add(Me.CancelButton)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(380, 125)
        Me.BackPanel.TabIndex = 0
        '
        'MessageLabel
        '
        Me.MessageLabel.Location = New System.Drawing.Point(10, 10)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(360, 40)
        Me.MessageLabel.TabIndex = 0
        '
        'DontAskCheckBox
        '
        Me.DontAskCheckBox.Location = New System.Drawing.Point(10, 56)
        Me.DontAskCheckBox.Name = "DontAskCheckBox"
        Me.DontAskCheckBox.Size = New System.Drawing.Size(360, 20)
        Me.DontAskCheckBox.TabIndex = 1
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Location = New System.Drawing.Point(88, 90)
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(90, 25)
        Me.ConfirmButton.TabIndex = 2
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'NoButton
        '
        Me.NoButton.Location = New System.Drawing.Point(184, 90)
        Me.NoButton.Name = "NoButton"
        Me.NoButton.Size = New System.Drawing.Size(90, 25)
        Me.NoButton.TabIndex = 3
        Me.NoButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(280, 90)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ExitWindowFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(380, 125)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExitWindowFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.BackPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents NoButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents MessageLabel As GALVITRO2.LabelNC
    Friend WithEvents DontAskCheckBox As GALVITRO2.CheckBoxNC
End Class
