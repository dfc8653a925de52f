<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvisibleFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        txtReceive = New GALVITRO.TextBoxNC
        Me.SuspendLayout()
        '
        'txtReceive
        '
        txtReceive.Location = New System.Drawing.Point(12, 12)
        txtReceive.Name = "txtReceive"
        txtReceive.Size = New System.Drawing.Size(236, 24)
        txtReceive.TabIndex = 0
        txtReceive.Text = "(Empty)"
        '
        'InvisibleFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(261, 48)
        Me.Controls.Add(txtReceive)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvisible"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmInvisible"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtReceive As GALVITRO.TextBoxNC
End Class
