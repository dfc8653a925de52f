<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExampleSettingsFilesFrm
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

  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.PanelFormBack = New GALVITRO2.PanelFormBack()
    Me.PanelBlueBorder = New GALVITRO2.PanelBlueBorder()
    Me.PanelNC = New GALVITRO2.PanelNC()
    Me.ItemList = New GALVITRO2.ListBoxNC()
    Me.LabelNC = New GALVITRO2.LabelNC()
    Me.ContentPanel = New System.Windows.Forms.Panel()
    Me.OkButton = New GALVITRO2.ButtonNC()
    Me.CancelButton = New GALVITRO2.ButtonNC()
    Me.PanelFormBack.SuspendLayout()
    Me.PanelBlueBorder.SuspendLayout()
    Me.PanelNC.SuspendLayout()
    Me.ContentPanel.SuspendLayout()
    Me.SuspendLayout()
    '
    'PanelFormBack
    '
    Me.PanelFormBack.Controls.Add(Me.PanelBlueBorder)
    Me.PanelFormBack.Controls.Add(Me.ContentPanel)
    Me.PanelFormBack.Location = New System.Drawing.Point(0, 0)
    Me.PanelFormBack.Name = "PanelFormBack"
    Me.PanelFormBack.Size = New System.Drawing.Size(418, 360)
    Me.PanelFormBack.TabIndex = 0
    '
    'PanelBlueBorder
    '
    Me.PanelBlueBorder.Controls.Add(Me.PanelNC)
    Me.PanelBlueBorder.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelBlueBorder.Location = New System.Drawing.Point(10, 10)
    Me.PanelBlueBorder.Name = "PanelBlueBorder"
    Me.PanelBlueBorder.Padding = New System.Windows.Forms.Padding(1)
    Me.PanelBlueBorder.Size = New System.Drawing.Size(398, 300)
    Me.PanelBlueBorder.TabIndex = 0
    '
    'PanelNC
    '
    Me.PanelNC.Controls.Add(Me.ItemList)
    Me.PanelNC.Controls.Add(Me.LabelNC)
    Me.PanelNC.BackColor = System.Drawing.Color.White
    Me.PanelNC.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelNC.Location = New System.Drawing.Point(1, 1)
    Me.PanelNC.Name = "PanelNC"
    Me.PanelNC.Padding = New System.Windows.Forms.Padding(10)
    Me.PanelNC.Size = New System.Drawing.Size(396, 298)
    Me.PanelNC.TabIndex = 0
    '
    'ItemList
    '
    Me.ItemList.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ItemList.IntegralHeight = False
    Me.ItemList.Location = New System.Drawing.Point(10, 34)
    Me.ItemList.Name = "ItemList"
    Me.ItemList.Size = New System.Drawing.Size(376, 254)
    Me.ItemList.TabIndex = 0
    '
    'LabelNC
    '
    Me.LabelNC.Dock = System.Windows.Forms.DockStyle.Top
    Me.LabelNC.Location = New System.Drawing.Point(10, 10)
    Me.LabelNC.Name = "LabelNC"
    Me.LabelNC.Size = New System.Drawing.Size(376, 24)
    Me.LabelNC.TabIndex = 1
    '
    'ContentPanel
    '
    Me.ContentPanel.Controls.Add(Me.OkButton)
    Me.ContentPanel.Controls.Add(Me.CancelButton)
    Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.ContentPanel.Location = New System.Drawing.Point(10, 310)
    Me.ContentPanel.Name = "ContentPanel"
    Me.ContentPanel.Size = New System.Drawing.Size(398, 40)
    Me.ContentPanel.TabIndex = 1
    '
    'OkButton
    '
    Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.OkButton.Location = New System.Drawing.Point(212, 10)
    Me.OkButton.Name = "OkButton"
    Me.OkButton.Size = New System.Drawing.Size(90, 25)
    Me.OkButton.TabIndex = 0
    Me.OkButton.UseVisualStyleBackColor = True
    '
    'CancelButton
    '
    Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CancelButton.Location = New System.Drawing.Point(308, 10)
    Me.CancelButton.Name = "CancelButton"
    Me.CancelButton.Size = New System.Drawing.Size(90, 25)
    Me.CancelButton.TabIndex = 1
    Me.CancelButton.UseVisualStyleBackColor = True
    '
    'ExampleSettingsFilesFrm
    '
    Me.AcceptButton = Me.OkButton
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    MyBase.CancelButton = Me.CancelButton
    Me.ClientSize = New System.Drawing.Size(418, 360)
    Me.Controls.Add(Me.PanelFormBack)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    MyBase.HelpButton = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "ExampleSettingsFilesFrm"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.PanelFormBack.ResumeLayout(False)
    Me.PanelBlueBorder.ResumeLayout(False)
    Me.PanelNC.ResumeLayout(False)
    Me.PanelNC.PerformLayout()
    Me.ContentPanel.ResumeLayout(False)
    Me.ContentPanel.PerformLayout()
    Me.ResumeLayout(False)
  End Sub

  Friend WithEvents PanelFormBack As GALVITRO2.PanelFormBack
  Friend WithEvents PanelBlueBorder As GALVITRO2.PanelBlueBorder
  Friend WithEvents PanelNC As GALVITRO2.PanelNC
  Friend WithEvents LabelNC As GALVITRO2.LabelNC
  Friend WithEvents ContentPanel As System.Windows.Forms.Panel
  Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
  Friend WithEvents OkButton As GALVITRO2.ButtonNC
  Friend WithEvents ItemList As GALVITRO2.ListBoxNC
End Class
