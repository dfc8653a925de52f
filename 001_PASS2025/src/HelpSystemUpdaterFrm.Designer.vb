<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpSystemUpdaterFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.TitlePanel = New GALVITRO2.PanelLabelTop()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.TitleUnderline = New GALVITRO2.HeadingUnderline()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.SectionUnderline = New GALVITRO2.HeadingUnderline()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.FirstButton = New GALVITRO2.ButtonNC()
        Me.SecondButton = New GALVITRO2.ButtonNC()
        Me.ThirdButton = New GALVITRO2.ButtonNC()
        Me.ButtonUnderline = New GALVITRO2.HeadingUnderline()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.VersionLabel = New GALVITRO2.LabelNC()
        Me.FooterUnderline = New GALVITRO2.HeadingUnderline()
        Me.HelpButton = New GALVITRO2.ButtonNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.BottomUnderline = New GALVITRO2.HeadingUnderline()
        Me.TitlePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TitlePanel
        '
        Me.TitlePanel.Controls.Add(Me.TitleLabel)
        Me.TitlePanel.Controls.Add(Me.TitleUnderline)
        Me.TitlePanel.Controls.Add(Me.SubtitleLabel)
        Me.TitlePanel.Controls.Add(Me.SectionUnderline)
        Me.TitlePanel.Controls.Add(Me.DescriptionLabel)
        Me.TitlePanel.Controls.Add(Me.FirstButton)
        Me.TitlePanel.Controls.Add(Me.SecondButton)
        Me.TitlePanel.Controls.Add(Me.ThirdButton)
        Me.TitlePanel.Controls.Add(Me.ButtonUnderline)
        Me.TitlePanel.Controls.Add(Me.StatusLabel)
        Me.TitlePanel.Controls.Add(Me.VersionLabel)
        Me.TitlePanel.Controls.Add(Me.FooterUnderline)
        Me.TitlePanel.Controls.Add(Me.HelpButton)
        Me.TitlePanel.Controls.Add(Me.CloseButton)
        Me.TitlePanel.Controls.Add(Me.BottomUnderline)
        Me.TitlePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitlePanel.LabelText = ""
        Me.TitlePanel.Location = New System.Drawing.Point(0, 0)
        Me.TitlePanel.Name = "TitlePanel"
        Me.TitlePanel.Size = New System.Drawing.Size(420, 340)
        Me.TitlePanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 34)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(400, 18)
        Me.TitleLabel.TabIndex = 0
        '
        'TitleUnderline
        '
        Me.TitleUnderline.LabelText = ""
        Me.TitleUnderline.Location = New System.Drawing.Point(10, 54)
        Me.TitleUnderline.Name = "TitleUnderline"
        Me.TitleUnderline.Size = New System.Drawing.Size(400, 16)
        Me.TitleUnderline.TabIndex = 1
        Me.TitleUnderline.TabStop = False
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 74)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(400, 16)
        Me.SubtitleLabel.TabIndex = 2
        '
        'SectionUnderline
        '
        Me.SectionUnderline.LabelText = ""
        Me.SectionUnderline.Location = New System.Drawing.Point(10, 94)
        Me.SectionUnderline.Name = "SectionUnderline"
        Me.SectionUnderline.Size = New System.Drawing.Size(400, 16)
        Me.SectionUnderline.TabIndex = 3
        Me.SectionUnderline.TabStop = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(10, 114)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(400, 48)
        Me.DescriptionLabel.TabIndex = 4
        '
        'FirstButton
        '
        Me.FirstButton.Location = New System.Drawing.Point(10, 168)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(130, 25)
        Me.FirstButton.TabIndex = 5
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'SecondButton
        '
        Me.SecondButton.Location = New System.Drawing.Point(145, 168)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(130, 25)
        Me.SecondButton.TabIndex = 6
        Me.SecondButton.UseVisualStyleBackColor = True
        '
        'ThirdButton
        '
        Me.ThirdButton.Location = New System.Drawing.Point(280, 168)
        Me.ThirdButton.Name = "ThirdButton"
        Me.ThirdButton.Size = New System.Drawing.Size(130, 25)
        Me.ThirdButton.TabIndex = 7
        Me.ThirdButton.UseVisualStyleBackColor = True
        '
        'ButtonUnderline
        '
        Me.ButtonUnderline.LabelText = ""
        Me.ButtonUnderline.Location = New System.Drawing.Point(10, 200)
        Me.ButtonUnderline.Name = "ButtonUnderline"
        Me.ButtonUnderline.Size = New System.Drawing.Size(400, 16)
        Me.ButtonUnderline.TabIndex = 8
        Me.ButtonUnderline.TabStop = False
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(10, 220)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(400, 16)
        Me.StatusLabel.TabIndex = 9
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(10, 240)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(400, 16)
        Me.VersionLabel.TabIndex = 10
        '
        'FooterUnderline
        '
        Me.FooterUnderline.LabelText = ""
        Me.FooterUnderline.Location = New System.Drawing.Point(10, 260)
        Me.FooterUnderline.Name = "FooterUnderline"
        Me.FooterUnderline.Size = New System.Drawing.Size(400, 16)
        Me.FooterUnderline.TabIndex = 11
        Me.FooterUnderline.TabStop = False
        '
        'HelpButton
        '
        Me.HelpButton.Location = New System.Drawing.Point(10, 282)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(90, 25)
        Me.HelpButton.TabIndex = 12
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(320, 282)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 25)
        Me.CloseButton.TabIndex = 13
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'BottomUnderline
        '
        Me.BottomUnderline.LabelText = ""
        Me.BottomUnderline.Location = New System.Drawing.Point(10, 312)
        Me.BottomUnderline.Name = "BottomUnderline"
        Me.BottomUnderline.Size = New System.Drawing.Size(400, 16)
        Me.BottomUnderline.TabIndex = 14
        Me.BottomUnderline.TabStop = False
        '
        'HelpSystemUpdaterFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(420, 340)
        Me.Controls.Add(Me.TitlePanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpSystemUpdaterFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TitlePanel.ResumeLayout(False)
        Me.TitlePanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FirstButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondButton As GALVITRO2.ButtonNC
    Friend WithEvents ThirdButton As GALVITRO2.ButtonNC

    Friend WithEvents TitlePanel As GALVITRO2.PanelLabelTop
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents FooterUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonNC
    Friend WithEvents ButtonUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents VersionLabel As GALVITRO2.LabelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents BottomUnderline As GALVITRO2.HeadingUnderline
End Class
