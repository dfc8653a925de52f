Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SaveGradientFrm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.GradientPreview = New GALVITRO2.PictureBoxNC()
        Me.NameLabel = New GALVITRO2.LabelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ConfirmButton = New GALVITRO2.ButtonNC()
        Me.Swatch01 = New GALVITRO2.PictureBoxNC()
        Me.Swatch02 = New GALVITRO2.PictureBoxNC()
        Me.Swatch03 = New GALVITRO2.PictureBoxNC()
        Me.Swatch04 = New GALVITRO2.PictureBoxNC()
        Me.Swatch05 = New GALVITRO2.PictureBoxNC()
        Me.Swatch06 = New GALVITRO2.PictureBoxNC()
        Me.Swatch07 = New GALVITRO2.PictureBoxNC()
        Me.Swatch08 = New GALVITRO2.PictureBoxNC()
        Me.Swatch09 = New GALVITRO2.PictureBoxNC()
        Me.Swatch10 = New GALVITRO2.PictureBoxNC()
        Me.Swatch11 = New GALVITRO2.PictureBoxNC()
        Me.Swatch12 = New GALVITRO2.PictureBoxNC()
        Me.Swatch13 = New GALVITRO2.PictureBoxNC()
        Me.Swatch14 = New GALVITRO2.PictureBoxNC()
        Me.Swatch15 = New GALVITRO2.PictureBoxNC()
        Me.Swatch16 = New GALVITRO2.PictureBoxNC()
        Me.Swatch17 = New GALVITRO2.PictureBoxNC()
        Me.Swatch18 = New GALVITRO2.PictureBoxNC()
        Me.Swatch19 = New GALVITRO2.PictureBoxNC()
        Me.Swatch20 = New GALVITRO2.PictureBoxNC()
        Me.FormBackPanelProp = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanelProp = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanelProp = New GALVITRO2.PanelNC()
        Me.FooterPanelProp = New GALVITRO2.PanelNC()
        Me.FormBackPanelProp.SuspendLayout()
        Me.BlueBorderPanelProp.SuspendLayout()
        Me.ContentPanelProp.SuspendLayout()
        Me.FooterPanelProp.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanelProp
        '
        Me.FormBackPanelProp.Controls.Add(Me.FooterPanelProp)
        Me.FormBackPanelProp.Controls.Add(Me.BlueBorderPanelProp)
        Me.FormBackPanelProp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanelProp.Name = "FormBackPanelProp"
        Me.FormBackPanelProp.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanelProp.Size = New System.Drawing.Size(564, 264)
        Me.FormBackPanelProp.TabIndex = 0
        '
        'FooterPanelProp
        '
        Me.FooterPanelProp.Controls.Add(Me.CloseButton)
        Me.FooterPanelProp.Controls.Add(Me.ConfirmButton)
        Me.FooterPanelProp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanelProp.Name = "FooterPanelProp"
        Me.FooterPanelProp.Size = New System.Drawing.Size(544, 44)
        Me.FooterPanelProp.TabIndex = 0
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
        'BlueBorderPanelProp
        '
        Me.BlueBorderPanelProp.Controls.Add(Me.ContentPanelProp)
        Me.BlueBorderPanelProp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanelProp.Name = "BlueBorderPanelProp"
        Me.BlueBorderPanelProp.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanelProp.Size = New System.Drawing.Size(564, 264)
        Me.BlueBorderPanelProp.TabIndex = 1
        '
        'ContentPanelProp
        '
        Me.ContentPanelProp.AutoScroll = True
        Me.ContentPanelProp.BackColor = System.Drawing.Color.White
        Me.ContentPanelProp.Controls.Add(Me.Label2)
        Me.ContentPanelProp.Controls.Add(Me.GradientPreview)
        Me.ContentPanelProp.Controls.Add(Me.NameLabel)
        Me.ContentPanelProp.Controls.Add(Me.Swatch01)
        Me.ContentPanelProp.Controls.Add(Me.Swatch02)
        Me.ContentPanelProp.Controls.Add(Me.Swatch03)
        Me.ContentPanelProp.Controls.Add(Me.Swatch04)
        Me.ContentPanelProp.Controls.Add(Me.Swatch05)
        Me.ContentPanelProp.Controls.Add(Me.Swatch06)
        Me.ContentPanelProp.Controls.Add(Me.Swatch07)
        Me.ContentPanelProp.Controls.Add(Me.Swatch08)
        Me.ContentPanelProp.Controls.Add(Me.Swatch09)
        Me.ContentPanelProp.Controls.Add(Me.Swatch10)
        Me.ContentPanelProp.Controls.Add(Me.Swatch11)
        Me.ContentPanelProp.Controls.Add(Me.Swatch12)
        Me.ContentPanelProp.Controls.Add(Me.Swatch13)
        Me.ContentPanelProp.Controls.Add(Me.Swatch14)
        Me.ContentPanelProp.Controls.Add(Me.Swatch15)
        Me.ContentPanelProp.Controls.Add(Me.Swatch16)
        Me.ContentPanelProp.Controls.Add(Me.Swatch17)
        Me.ContentPanelProp.Controls.Add(Me.Swatch18)
        Me.ContentPanelProp.Controls.Add(Me.Swatch19)
        Me.ContentPanelProp.Controls.Add(Me.Swatch20)
        Me.ContentPanelProp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanelProp.Name = "ContentPanelProp"
        Me.ContentPanelProp.Size = New System.Drawing.Size(564, 264)
        Me.ContentPanelProp.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 0
        '
        'GradientPreview
        '
        Me.GradientPreview.Location = New System.Drawing.Point(126, 10)
        Me.GradientPreview.Name = "GradientPreview"
        Me.GradientPreview.Size = New System.Drawing.Size(60, 40)
        Me.GradientPreview.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.Location = New System.Drawing.Point(10, 56)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(110, 20)
        Me.NameLabel.TabIndex = 2
        '
        'Swatch01
        '
        Me.Swatch01.Location = New System.Drawing.Point(126, 56)
        Me.Swatch01.Name = "Swatch01"
        Me.Swatch01.Size = New System.Drawing.Size(60, 40)
        Me.Swatch01.TabIndex = 3
        '
        'Swatch02
        '
        Me.Swatch02.Location = New System.Drawing.Point(192, 56)
        Me.Swatch02.Name = "Swatch02"
        Me.Swatch02.Size = New System.Drawing.Size(60, 40)
        Me.Swatch02.TabIndex = 4
        '
        'Swatch03
        '
        Me.Swatch03.Location = New System.Drawing.Point(258, 56)
        Me.Swatch03.Name = "Swatch03"
        Me.Swatch03.Size = New System.Drawing.Size(60, 40)
        Me.Swatch03.TabIndex = 5
        '
        'Swatch04
        '
        Me.Swatch04.Location = New System.Drawing.Point(324, 56)
        Me.Swatch04.Name = "Swatch04"
        Me.Swatch04.Size = New System.Drawing.Size(60, 40)
        Me.Swatch04.TabIndex = 6
        '
        'Swatch05
        '
        Me.Swatch05.Location = New System.Drawing.Point(390, 56)
        Me.Swatch05.Name = "Swatch05"
        Me.Swatch05.Size = New System.Drawing.Size(60, 40)
        Me.Swatch05.TabIndex = 7
        '
        'Swatch06
        '
        Me.Swatch06.Location = New System.Drawing.Point(456, 56)
        Me.Swatch06.Name = "Swatch06"
        Me.Swatch06.Size = New System.Drawing.Size(60, 40)
        Me.Swatch06.TabIndex = 8
        '
        'Swatch07
        '
        Me.Swatch07.Location = New System.Drawing.Point(10, 102)
        Me.Swatch07.Name = "Swatch07"
        Me.Swatch07.Size = New System.Drawing.Size(60, 40)
        Me.Swatch07.TabIndex = 9
        '
        'Swatch08
        '
        Me.Swatch08.Location = New System.Drawing.Point(76, 102)
        Me.Swatch08.Name = "Swatch08"
        Me.Swatch08.Size = New System.Drawing.Size(60, 40)
        Me.Swatch08.TabIndex = 10
        '
        'Swatch09
        '
        Me.Swatch09.Location = New System.Drawing.Point(142, 102)
        Me.Swatch09.Name = "Swatch09"
        Me.Swatch09.Size = New System.Drawing.Size(60, 40)
        Me.Swatch09.TabIndex = 11
        '
        'Swatch10
        '
        Me.Swatch10.Location = New System.Drawing.Point(208, 102)
        Me.Swatch10.Name = "Swatch10"
        Me.Swatch10.Size = New System.Drawing.Size(60, 40)
        Me.Swatch10.TabIndex = 12
        '
        'Swatch11
        '
        Me.Swatch11.Location = New System.Drawing.Point(274, 102)
        Me.Swatch11.Name = "Swatch11"
        Me.Swatch11.Size = New System.Drawing.Size(60, 40)
        Me.Swatch11.TabIndex = 13
        '
        'Swatch12
        '
        Me.Swatch12.Location = New System.Drawing.Point(340, 102)
        Me.Swatch12.Name = "Swatch12"
        Me.Swatch12.Size = New System.Drawing.Size(60, 40)
        Me.Swatch12.TabIndex = 14
        '
        'Swatch13
        '
        Me.Swatch13.Location = New System.Drawing.Point(406, 102)
        Me.Swatch13.Name = "Swatch13"
        Me.Swatch13.Size = New System.Drawing.Size(60, 40)
        Me.Swatch13.TabIndex = 15
        '
        'Swatch14
        '
        Me.Swatch14.Location = New System.Drawing.Point(472, 102)
        Me.Swatch14.Name = "Swatch14"
        Me.Swatch14.Size = New System.Drawing.Size(60, 40)
        Me.Swatch14.TabIndex = 16
        '
        'Swatch15
        '
        Me.Swatch15.Location = New System.Drawing.Point(10, 148)
        Me.Swatch15.Name = "Swatch15"
        Me.Swatch15.Size = New System.Drawing.Size(60, 40)
        Me.Swatch15.TabIndex = 17
        '
        'Swatch16
        '
        Me.Swatch16.Location = New System.Drawing.Point(76, 148)
        Me.Swatch16.Name = "Swatch16"
        Me.Swatch16.Size = New System.Drawing.Size(60, 40)
        Me.Swatch16.TabIndex = 18
        '
        'Swatch17
        '
        Me.Swatch17.Location = New System.Drawing.Point(142, 148)
        Me.Swatch17.Name = "Swatch17"
        Me.Swatch17.Size = New System.Drawing.Size(60, 40)
        Me.Swatch17.TabIndex = 19
        '
        'Swatch18
        '
        Me.Swatch18.Location = New System.Drawing.Point(208, 148)
        Me.Swatch18.Name = "Swatch18"
        Me.Swatch18.Size = New System.Drawing.Size(60, 40)
        Me.Swatch18.TabIndex = 20
        '
        'Swatch19
        '
        Me.Swatch19.Location = New System.Drawing.Point(274, 148)
        Me.Swatch19.Name = "Swatch19"
        Me.Swatch19.Size = New System.Drawing.Size(60, 40)
        Me.Swatch19.TabIndex = 21
        '
        'Swatch20
        '
        Me.Swatch20.Location = New System.Drawing.Point(340, 148)
        Me.Swatch20.Name = "Swatch20"
        Me.Swatch20.Size = New System.Drawing.Size(60, 40)
        Me.Swatch20.TabIndex = 22
        '
        'SaveGradientFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(564, 264)
        Me.Controls.Add(Me.FormBackPanelProp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveGradientFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanelProp.ResumeLayout(False)
        Me.ContentPanelProp.ResumeLayout(False)
        Me.BlueBorderPanelProp.ResumeLayout(False)
        Me.FormBackPanelProp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents Label2 As LabelNC
    Friend WithEvents GradientPreview As PictureBoxNC
    Friend WithEvents NameLabel As LabelNC
    Friend WithEvents CloseButton As ButtonNC
    Friend WithEvents ConfirmButton As ButtonNC
    Friend WithEvents Swatch01 As PictureBoxNC
    Friend WithEvents Swatch02 As PictureBoxNC
    Friend WithEvents Swatch03 As PictureBoxNC
    Friend WithEvents Swatch04 As PictureBoxNC
    Friend WithEvents Swatch05 As PictureBoxNC
    Friend WithEvents Swatch06 As PictureBoxNC
    Friend WithEvents Swatch07 As PictureBoxNC
    Friend WithEvents Swatch08 As PictureBoxNC
    Friend WithEvents Swatch09 As PictureBoxNC
    Friend WithEvents Swatch10 As PictureBoxNC
    Friend WithEvents Swatch11 As PictureBoxNC
    Friend WithEvents Swatch12 As PictureBoxNC
    Friend WithEvents Swatch13 As PictureBoxNC
    Friend WithEvents Swatch14 As PictureBoxNC
    Friend WithEvents Swatch15 As PictureBoxNC
    Friend WithEvents Swatch16 As PictureBoxNC
    Friend WithEvents Swatch17 As PictureBoxNC
    Friend WithEvents Swatch18 As PictureBoxNC
    Friend WithEvents Swatch19 As PictureBoxNC
    Friend WithEvents Swatch20 As PictureBoxNC
    Friend WithEvents FormBackPanelProp As PanelFormBack
    Friend WithEvents BlueBorderPanelProp As PanelBlueBorder
    Friend WithEvents ContentPanelProp As PanelNC
    Friend WithEvents FooterPanelProp As PanelNC
End Class
