Imports PASS_2025
Namespace Global.FillColor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveColorFrm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ColorSwatch1 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch2 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch3 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch4 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch5 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch6 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch7 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch8 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch9 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch10 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch11 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch12 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch13 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch14 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch15 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch16 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch17 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch18 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch19 = New GALVITRO2.PictureBoxNC()
        Me.ColorSwatch20 = New GALVITRO2.PictureBoxNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.InfoLabel = New GALVITRO2.LabelNC()
        Me.PreviewBox = New GALVITRO2.PictureBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.SwatchPanel = New GALVITRO2.PanelNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.SwatchPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BorderPanel)
        Me.FormBackPanel.Controls.Add(Me.CloseButton)
        Me.FormBackPanel.Controls.Add(Me.ApplyButton)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.FormBackPanel.Size = New System.Drawing.Size(584, 364)
        Me.FormBackPanel.TabIndex = 0
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.MainPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(584, 364)
        Me.BorderPanel.TabIndex = 0
        '
        'MainPanel
        '
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.BackColor = System.Drawing.Color.White
        Me.MainPanel.Controls.Add(Me.InfoLabel)
        Me.MainPanel.Controls.Add(Me.Label2)
        Me.MainPanel.Controls.Add(Me.SwatchPanel)
        Me.MainPanel.Controls.Add(Me.PreviewPanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(584, 364)
        Me.MainPanel.TabIndex = 0
        '
        'InfoLabel
        '
        Me.InfoLabel.Location = New System.Drawing.Point(10, 10)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(110, 20)
        Me.InfoLabel.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 1
        '
        'SwatchPanel
        '
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch1)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch2)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch3)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch4)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch5)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch6)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch7)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch8)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch9)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch10)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch11)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch12)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch13)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch14)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch15)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch16)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch17)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch18)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch19)
        Me.SwatchPanel.Controls.Add(Me.ColorSwatch20)
        Me.SwatchPanel.Location = New System.Drawing.Point(10, 62)
        Me.SwatchPanel.Name = "SwatchPanel"
        Me.SwatchPanel.Size = New System.Drawing.Size(542, 152)
        Me.SwatchPanel.TabIndex = 2
        '
        'ColorSwatch1
        '
        Me.ColorSwatch1.Location = New System.Drawing.Point(10, 10)
        Me.ColorSwatch1.Name = "ColorSwatch1"
        Me.ColorSwatch1.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch1.TabIndex = 0
        '
        'ColorSwatch2
        '
        Me.ColorSwatch2.Location = New System.Drawing.Point(76, 10)
        Me.ColorSwatch2.Name = "ColorSwatch2"
        Me.ColorSwatch2.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch2.TabIndex = 1
        '
        'ColorSwatch3
        '
        Me.ColorSwatch3.Location = New System.Drawing.Point(142, 10)
        Me.ColorSwatch3.Name = "ColorSwatch3"
        Me.ColorSwatch3.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch3.TabIndex = 2
        '
        'ColorSwatch4
        '
        Me.ColorSwatch4.Location = New System.Drawing.Point(208, 10)
        Me.ColorSwatch4.Name = "ColorSwatch4"
        Me.ColorSwatch4.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch4.TabIndex = 3
        '
        'ColorSwatch5
        '
        Me.ColorSwatch5.Location = New System.Drawing.Point(274, 10)
        Me.ColorSwatch5.Name = "ColorSwatch5"
        Me.ColorSwatch5.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch5.TabIndex = 4
        '
        'ColorSwatch6
        '
        Me.ColorSwatch6.Location = New System.Drawing.Point(340, 10)
        Me.ColorSwatch6.Name = "ColorSwatch6"
        Me.ColorSwatch6.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch6.TabIndex = 5
        '
        'ColorSwatch7
        '
        Me.ColorSwatch7.Location = New System.Drawing.Point(406, 10)
        Me.ColorSwatch7.Name = "ColorSwatch7"
        Me.ColorSwatch7.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch7.TabIndex = 6
        '
        'ColorSwatch8
        '
        Me.ColorSwatch8.Location = New System.Drawing.Point(472, 10)
        Me.ColorSwatch8.Name = "ColorSwatch8"
        Me.ColorSwatch8.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch8.TabIndex = 7
        '
        'ColorSwatch9
        '
        Me.ColorSwatch9.Location = New System.Drawing.Point(10, 56)
        Me.ColorSwatch9.Name = "ColorSwatch9"
        Me.ColorSwatch9.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch9.TabIndex = 8
        '
        'ColorSwatch10
        '
        Me.ColorSwatch10.Location = New System.Drawing.Point(76, 56)
        Me.ColorSwatch10.Name = "ColorSwatch10"
        Me.ColorSwatch10.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch10.TabIndex = 9
        '
        'ColorSwatch11
        '
        Me.ColorSwatch11.Location = New System.Drawing.Point(142, 56)
        Me.ColorSwatch11.Name = "ColorSwatch11"
        Me.ColorSwatch11.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch11.TabIndex = 10
        '
        'ColorSwatch12
        '
        Me.ColorSwatch12.Location = New System.Drawing.Point(208, 56)
        Me.ColorSwatch12.Name = "ColorSwatch12"
        Me.ColorSwatch12.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch12.TabIndex = 11
        '
        'ColorSwatch13
        '
        Me.ColorSwatch13.Location = New System.Drawing.Point(274, 56)
        Me.ColorSwatch13.Name = "ColorSwatch13"
        Me.ColorSwatch13.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch13.TabIndex = 12
        '
        'ColorSwatch14
        '
        Me.ColorSwatch14.Location = New System.Drawing.Point(340, 56)
        Me.ColorSwatch14.Name = "ColorSwatch14"
        Me.ColorSwatch14.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch14.TabIndex = 13
        '
        'ColorSwatch15
        '
        Me.ColorSwatch15.Location = New System.Drawing.Point(406, 56)
        Me.ColorSwatch15.Name = "ColorSwatch15"
        Me.ColorSwatch15.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch15.TabIndex = 14
        '
        'ColorSwatch16
        '
        Me.ColorSwatch16.Location = New System.Drawing.Point(472, 56)
        Me.ColorSwatch16.Name = "ColorSwatch16"
        Me.ColorSwatch16.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch16.TabIndex = 15
        '
        'ColorSwatch17
        '
        Me.ColorSwatch17.Location = New System.Drawing.Point(10, 102)
        Me.ColorSwatch17.Name = "ColorSwatch17"
        Me.ColorSwatch17.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch17.TabIndex = 16
        '
        'ColorSwatch18
        '
        Me.ColorSwatch18.Location = New System.Drawing.Point(76, 102)
        Me.ColorSwatch18.Name = "ColorSwatch18"
        Me.ColorSwatch18.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch18.TabIndex = 17
        '
        'ColorSwatch19
        '
        Me.ColorSwatch19.Location = New System.Drawing.Point(142, 102)
        Me.ColorSwatch19.Name = "ColorSwatch19"
        Me.ColorSwatch19.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch19.TabIndex = 18
        '
        'ColorSwatch20
        '
        Me.ColorSwatch20.Location = New System.Drawing.Point(208, 102)
        Me.ColorSwatch20.Name = "ColorSwatch20"
        Me.ColorSwatch20.Size = New System.Drawing.Size(60, 40)
        Me.ColorSwatch20.TabIndex = 19
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.PreviewBox)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 220)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(80, 60)
        Me.PreviewPanel.TabIndex = 3
        '
        'PreviewBox
        '
        Me.PreviewBox.Location = New System.Drawing.Point(10, 10)
        Me.PreviewBox.Name = "PreviewBox"
        Me.PreviewBox.Size = New System.Drawing.Size(60, 40)
        Me.PreviewBox.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(378, 328)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(474, 328)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 2
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'SaveColorFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(584, 364)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveColorFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PreviewPanel.ResumeLayout(False)
        Me.SwatchPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents ColorSwatch1 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch2 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch3 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch4 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch5 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch6 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch7 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch8 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch9 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch10 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch11 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch12 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch13 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch14 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch15 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch16 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch17 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch18 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch19 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch20 As GALVITRO2.PictureBoxNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents InfoLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents SwatchPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
End Class
End Namespace
