<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddRowsColsFrm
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
        Me.InputPanel = New System.Windows.Forms.Panel()
        Me.RowsLabel = New GALVITRO2.LabelNC()
        Me.RowsComboBox = New GALVITRO2.ComboBoxNC()
        Me.ColumnsComboBox = New GALVITRO2.ComboBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.InputPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.OkButton)
        Me.FormBackPanel.Controls.Add(Me.CancelButton)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(300, 165)
        Me.FormBackPanel.TabIndex = 0
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(280, 110)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.InputPanel)
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(278, 108)
        Me.ContentPanel.TabIndex = 0
        '
        'InputPanel
        '
        Me.InputPanel.Controls.Add(Me.RowsLabel)
        Me.InputPanel.Controls.Add(Me.RowsComboBox)
        Me.InputPanel.Controls.Add(Me.ColumnsComboBox)
        Me.InputPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputPanel.Location = New System.Drawing.Point(10, 32)
        Me.InputPanel.Name = "InputPanel"
        Me.InputPanel.Size = New System.Drawing.Size(258, 66)
        Me.InputPanel.TabIndex = 0
        '
        'RowsLabel
        '
        Me.RowsLabel.Location = New System.Drawing.Point(0, 6)
        Me.RowsLabel.Name = "RowsLabel"
        Me.RowsLabel.Size = New System.Drawing.Size(110, 16)
        Me.RowsLabel.TabIndex = 0
        '
        'RowsComboBox
        '
        Me.RowsComboBox.Location = New System.Drawing.Point(116, 2)
        Me.RowsComboBox.Name = "RowsComboBox"
        Me.RowsComboBox.Size = New System.Drawing.Size(140, 21)
        Me.RowsComboBox.TabIndex = 1
        '
        'ColumnsComboBox
        '
        Me.ColumnsComboBox.Location = New System.Drawing.Point(116, 30)
        Me.ColumnsComboBox.Name = "ColumnsComboBox"
        Me.ColumnsComboBox.Size = New System.Drawing.Size(140, 21)
        Me.ColumnsComboBox.TabIndex = 2
        '
        'TitleLabel
        '
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TitleLabel.Location = New System.Drawing.Point(10, 10)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(258, 22)
        Me.TitleLabel.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(104, 130)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 25)
        Me.OkButton.TabIndex = 1
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(200, 130)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'AddRowsColsFrm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(300, 165)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddRowsColsFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FormBackPanel.ResumeLayout(False)
        Me.FormBackPanel.PerformLayout()
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.InputPanel.ResumeLayout(False)
        Me.InputPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents InputPanel As System.Windows.Forms.Panel
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents RowsComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents RowsLabel As GALVITRO2.LabelNC
    Friend WithEvents ColumnsComboBox As GALVITRO2.ComboBoxNC
End Class
