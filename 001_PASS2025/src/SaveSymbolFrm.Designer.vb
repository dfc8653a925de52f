<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveSymbolFrm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.SaveButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.SymbolPreview = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot01 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot02 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot03 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot04 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot05 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot06 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot07 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot08 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot09 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot10 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot11 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot12 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot13 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot14 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot15 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot16 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot17 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot18 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot19 = New GALVITRO2.PictureBoxNC()
        Me.SymbolSlot20 = New GALVITRO2.PictureBoxNC()
        Me.FormBackPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.BorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(564, 244)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.CloseButton)
        Me.FooterPanel.Controls.Add(Me.SaveButton)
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
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Location = New System.Drawing.Point(454, 9)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 26)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(564, 244)
        Me.BorderPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.Label2)
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.Controls.Add(Me.SymbolPreview)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot01)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot02)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot03)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot04)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot05)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot06)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot07)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot08)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot09)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot10)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot11)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot12)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot13)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot14)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot15)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot16)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot17)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot18)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot19)
        Me.ContentPanel.Controls.Add(Me.SymbolSlot20)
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
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 36)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 1
        '
        'SymbolPreview
        '
        Me.SymbolPreview.Location = New System.Drawing.Point(126, 36)
        Me.SymbolPreview.Name = "SymbolPreview"
        Me.SymbolPreview.Size = New System.Drawing.Size(60, 40)
        Me.SymbolPreview.TabIndex = 2
        '
        'SymbolSlot01
        '
        Me.SymbolSlot01.Location = New System.Drawing.Point(192, 36)
        Me.SymbolSlot01.Name = "SymbolSlot01"
        Me.SymbolSlot01.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot01.TabIndex = 3
        '
        'SymbolSlot02
        '
        Me.SymbolSlot02.Location = New System.Drawing.Point(258, 36)
        Me.SymbolSlot02.Name = "SymbolSlot02"
        Me.SymbolSlot02.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot02.TabIndex = 4
        '
        'SymbolSlot03
        '
        Me.SymbolSlot03.Location = New System.Drawing.Point(324, 36)
        Me.SymbolSlot03.Name = "SymbolSlot03"
        Me.SymbolSlot03.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot03.TabIndex = 5
        '
        'SymbolSlot04
        '
        Me.SymbolSlot04.Location = New System.Drawing.Point(390, 36)
        Me.SymbolSlot04.Name = "SymbolSlot04"
        Me.SymbolSlot04.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot04.TabIndex = 6
        '
        'SymbolSlot05
        '
        Me.SymbolSlot05.Location = New System.Drawing.Point(456, 36)
        Me.SymbolSlot05.Name = "SymbolSlot05"
        Me.SymbolSlot05.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot05.TabIndex = 7
        '
        'SymbolSlot06
        '
        Me.SymbolSlot06.Location = New System.Drawing.Point(10, 82)
        Me.SymbolSlot06.Name = "SymbolSlot06"
        Me.SymbolSlot06.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot06.TabIndex = 8
        '
        'SymbolSlot07
        '
        Me.SymbolSlot07.Location = New System.Drawing.Point(76, 82)
        Me.SymbolSlot07.Name = "SymbolSlot07"
        Me.SymbolSlot07.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot07.TabIndex = 9
        '
        'SymbolSlot08
        '
        Me.SymbolSlot08.Location = New System.Drawing.Point(142, 82)
        Me.SymbolSlot08.Name = "SymbolSlot08"
        Me.SymbolSlot08.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot08.TabIndex = 10
        '
        'SymbolSlot09
        '
        Me.SymbolSlot09.Location = New System.Drawing.Point(208, 82)
        Me.SymbolSlot09.Name = "SymbolSlot09"
        Me.SymbolSlot09.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot09.TabIndex = 11
        '
        'SymbolSlot10
        '
        Me.SymbolSlot10.Location = New System.Drawing.Point(274, 82)
        Me.SymbolSlot10.Name = "SymbolSlot10"
        Me.SymbolSlot10.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot10.TabIndex = 12
        '
        'SymbolSlot11
        '
        Me.SymbolSlot11.Location = New System.Drawing.Point(340, 82)
        Me.SymbolSlot11.Name = "SymbolSlot11"
        Me.SymbolSlot11.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot11.TabIndex = 13
        '
        'SymbolSlot12
        '
        Me.SymbolSlot12.Location = New System.Drawing.Point(406, 82)
        Me.SymbolSlot12.Name = "SymbolSlot12"
        Me.SymbolSlot12.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot12.TabIndex = 14
        '
        'SymbolSlot13
        '
        Me.SymbolSlot13.Location = New System.Drawing.Point(472, 82)
        Me.SymbolSlot13.Name = "SymbolSlot13"
        Me.SymbolSlot13.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot13.TabIndex = 15
        '
        'SymbolSlot14
        '
        Me.SymbolSlot14.Location = New System.Drawing.Point(10, 128)
        Me.SymbolSlot14.Name = "SymbolSlot14"
        Me.SymbolSlot14.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot14.TabIndex = 16
        '
        'SymbolSlot15
        '
        Me.SymbolSlot15.Location = New System.Drawing.Point(76, 128)
        Me.SymbolSlot15.Name = "SymbolSlot15"
        Me.SymbolSlot15.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot15.TabIndex = 17
        '
        'SymbolSlot16
        '
        Me.SymbolSlot16.Location = New System.Drawing.Point(142, 128)
        Me.SymbolSlot16.Name = "SymbolSlot16"
        Me.SymbolSlot16.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot16.TabIndex = 18
        '
        'SymbolSlot17
        '
        Me.SymbolSlot17.Location = New System.Drawing.Point(208, 128)
        Me.SymbolSlot17.Name = "SymbolSlot17"
        Me.SymbolSlot17.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot17.TabIndex = 19
        '
        'SymbolSlot18
        '
        Me.SymbolSlot18.Location = New System.Drawing.Point(274, 128)
        Me.SymbolSlot18.Name = "SymbolSlot18"
        Me.SymbolSlot18.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot18.TabIndex = 20
        '
        'SymbolSlot19
        '
        Me.SymbolSlot19.Location = New System.Drawing.Point(340, 128)
        Me.SymbolSlot19.Name = "SymbolSlot19"
        Me.SymbolSlot19.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot19.TabIndex = 21
        '
        'SymbolSlot20
        '
        Me.SymbolSlot20.Location = New System.Drawing.Point(406, 128)
        Me.SymbolSlot20.Name = "SymbolSlot20"
        Me.SymbolSlot20.Size = New System.Drawing.Size(60, 40)
        Me.SymbolSlot20.TabIndex = 22
        '
        'SaveSymbolFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(564, 244)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveSymbolFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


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
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents SaveButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents SymbolPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot01 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot02 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot03 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot04 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot05 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot06 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot07 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot08 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot09 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot10 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot11 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot12 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot13 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot14 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot15 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot16 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot17 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot18 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot19 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot20 As GALVITRO2.PictureBoxNC

End Class
