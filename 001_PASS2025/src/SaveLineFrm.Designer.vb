<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveLineFrm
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
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.LinePreview = New GALVITRO2.PictureBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ConfirmButton = New GALVITRO2.ButtonNC()
        Me.LinePicture1 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture2 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture3 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture4 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture5 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture6 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture7 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture8 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture9 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture10 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture11 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture12 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture13 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture14 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture15 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture16 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture17 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture18 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture19 = New GALVITRO2.PictureBoxNC()
        Me.LinePicture20 = New GALVITRO2.PictureBoxNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(564, 244)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.CloseButton)
        Me.FooterPanel.Controls.Add(Me.ConfirmButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(544, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(358, 9)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.Location = New System.Drawing.Point(454, 9)
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(90, 26)
        Me.ConfirmButton.TabIndex = 1
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(564, 244)
        Me.BlueBorderPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.Label2)
        Me.ContentPanel.Controls.Add(Me.LinePreview)
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.Controls.Add(Me.LinePicture1)
        Me.ContentPanel.Controls.Add(Me.LinePicture2)
        Me.ContentPanel.Controls.Add(Me.LinePicture3)
        Me.ContentPanel.Controls.Add(Me.LinePicture4)
        Me.ContentPanel.Controls.Add(Me.LinePicture5)
        Me.ContentPanel.Controls.Add(Me.LinePicture6)
        Me.ContentPanel.Controls.Add(Me.LinePicture7)
        Me.ContentPanel.Controls.Add(Me.LinePicture8)
        Me.ContentPanel.Controls.Add(Me.LinePicture9)
        Me.ContentPanel.Controls.Add(Me.LinePicture10)
        Me.ContentPanel.Controls.Add(Me.LinePicture11)
        Me.ContentPanel.Controls.Add(Me.LinePicture12)
        Me.ContentPanel.Controls.Add(Me.LinePicture13)
        Me.ContentPanel.Controls.Add(Me.LinePicture14)
        Me.ContentPanel.Controls.Add(Me.LinePicture15)
        Me.ContentPanel.Controls.Add(Me.LinePicture16)
        Me.ContentPanel.Controls.Add(Me.LinePicture17)
        Me.ContentPanel.Controls.Add(Me.LinePicture18)
        Me.ContentPanel.Controls.Add(Me.LinePicture19)
        Me.ContentPanel.Controls.Add(Me.LinePicture20)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(564, 244)
        Me.ContentPanel.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 0
        '
        'LinePreview
        '
        Me.LinePreview.Location = New System.Drawing.Point(126, 10)
        Me.LinePreview.Name = "LinePreview"
        Me.LinePreview.Size = New System.Drawing.Size(60, 40)
        Me.LinePreview.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 148)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 2
        '
        'LinePicture1
        '
        Me.LinePicture1.Location = New System.Drawing.Point(192, 10)
        Me.LinePicture1.Name = "LinePicture1"
        Me.LinePicture1.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture1.TabIndex = 3
        '
        'LinePicture2
        '
        Me.LinePicture2.Location = New System.Drawing.Point(258, 10)
        Me.LinePicture2.Name = "LinePicture2"
        Me.LinePicture2.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture2.TabIndex = 4
        '
        'LinePicture3
        '
        Me.LinePicture3.Location = New System.Drawing.Point(324, 10)
        Me.LinePicture3.Name = "LinePicture3"
        Me.LinePicture3.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture3.TabIndex = 5
        '
        'LinePicture4
        '
        Me.LinePicture4.Location = New System.Drawing.Point(390, 10)
        Me.LinePicture4.Name = "LinePicture4"
        Me.LinePicture4.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture4.TabIndex = 6
        '
        'LinePicture5
        '
        Me.LinePicture5.Location = New System.Drawing.Point(456, 10)
        Me.LinePicture5.Name = "LinePicture5"
        Me.LinePicture5.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture5.TabIndex = 7
        '
        'LinePicture6
        '
        Me.LinePicture6.Location = New System.Drawing.Point(10, 56)
        Me.LinePicture6.Name = "LinePicture6"
        Me.LinePicture6.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture6.TabIndex = 8
        '
        'LinePicture7
        '
        Me.LinePicture7.Location = New System.Drawing.Point(76, 56)
        Me.LinePicture7.Name = "LinePicture7"
        Me.LinePicture7.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture7.TabIndex = 9
        '
        'LinePicture8
        '
        Me.LinePicture8.Location = New System.Drawing.Point(142, 56)
        Me.LinePicture8.Name = "LinePicture8"
        Me.LinePicture8.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture8.TabIndex = 10
        '
        'LinePicture9
        '
        Me.LinePicture9.Location = New System.Drawing.Point(208, 56)
        Me.LinePicture9.Name = "LinePicture9"
        Me.LinePicture9.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture9.TabIndex = 11
        '
        'LinePicture10
        '
        Me.LinePicture10.Location = New System.Drawing.Point(274, 56)
        Me.LinePicture10.Name = "LinePicture10"
        Me.LinePicture10.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture10.TabIndex = 12
        '
        'LinePicture11
        '
        Me.LinePicture11.Location = New System.Drawing.Point(340, 56)
        Me.LinePicture11.Name = "LinePicture11"
        Me.LinePicture11.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture11.TabIndex = 13
        '
        'LinePicture12
        '
        Me.LinePicture12.Location = New System.Drawing.Point(406, 56)
        Me.LinePicture12.Name = "LinePicture12"
        Me.LinePicture12.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture12.TabIndex = 14
        '
        'LinePicture13
        '
        Me.LinePicture13.Location = New System.Drawing.Point(472, 56)
        Me.LinePicture13.Name = "LinePicture13"
        Me.LinePicture13.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture13.TabIndex = 15
        '
        'LinePicture14
        '
        Me.LinePicture14.Location = New System.Drawing.Point(10, 102)
        Me.LinePicture14.Name = "LinePicture14"
        Me.LinePicture14.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture14.TabIndex = 16
        '
        'LinePicture15
        '
        Me.LinePicture15.Location = New System.Drawing.Point(76, 102)
        Me.LinePicture15.Name = "LinePicture15"
        Me.LinePicture15.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture15.TabIndex = 17
        '
        'LinePicture16
        '
        Me.LinePicture16.Location = New System.Drawing.Point(142, 102)
        Me.LinePicture16.Name = "LinePicture16"
        Me.LinePicture16.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture16.TabIndex = 18
        '
        'LinePicture17
        '
        Me.LinePicture17.Location = New System.Drawing.Point(208, 102)
        Me.LinePicture17.Name = "LinePicture17"
        Me.LinePicture17.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture17.TabIndex = 19
        '
        'LinePicture18
        '
        Me.LinePicture18.Location = New System.Drawing.Point(274, 102)
        Me.LinePicture18.Name = "LinePicture18"
        Me.LinePicture18.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture18.TabIndex = 20
        '
        'LinePicture19
        '
        Me.LinePicture19.Location = New System.Drawing.Point(340, 102)
        Me.LinePicture19.Name = "LinePicture19"
        Me.LinePicture19.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture19.TabIndex = 21
        '
        'LinePicture20
        '
        Me.LinePicture20.Location = New System.Drawing.Point(406, 102)
        Me.LinePicture20.Name = "LinePicture20"
        Me.LinePicture20.Size = New System.Drawing.Size(60, 40)
        Me.LinePicture20.TabIndex = 22
        '
        'SaveLineFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(564, 244)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveLineFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents LinePreview As GALVITRO2.PictureBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents LinePicture1 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture2 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture3 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture4 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture5 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture6 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture7 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture8 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture9 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture10 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture11 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture12 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture13 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture14 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture15 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture16 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture17 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture18 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture19 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture20 As GALVITRO2.PictureBoxNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
End Class
