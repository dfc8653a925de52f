Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveSlicesFrm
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
        Me.PreviewPicture = New GALVITRO2.PictureBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.SliceBox01 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox02 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox03 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox04 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox05 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox06 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox07 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox08 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox09 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox10 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox11 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox12 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox13 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox14 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox15 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox16 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox17 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox18 = New GALVITRO2.PictureBoxNC()
        Me.SliceBox19 = New GALVITRO2.PictureBoxNC()
        Me.BackgroundPanel = New GALVITRO2.PanelFormBack()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.IconBox01 = New GALVITRO2.PictureBoxNC()
        Me.IconBox02 = New GALVITRO2.PictureBoxNC()
        Me.IconBox03 = New GALVITRO2.PictureBoxNC()
        Me.IconBox04 = New GALVITRO2.PictureBoxNC()
        Me.IconBox05 = New GALVITRO2.PictureBoxNC()
        Me.IconBox06 = New GALVITRO2.PictureBoxNC()
        Me.IconBox07 = New GALVITRO2.PictureBoxNC()
        Me.IconBox08 = New GALVITRO2.PictureBoxNC()
        Me.IconBox09 = New GALVITRO2.PictureBoxNC()
        Me.IconBox10 = New GALVITRO2.PictureBoxNC()
        Me.IconBox11 = New GALVITRO2.PictureBoxNC()
        Me.IconBox12 = New GALVITRO2.PictureBoxNC()
        Me.IconBox13 = New GALVITRO2.PictureBoxNC()
        Me.IconBox14 = New GALVITRO2.PictureBoxNC()
        Me.IconBox15 = New GALVITRO2.PictureBoxNC()
        Me.IconBox16 = New GALVITRO2.PictureBoxNC()
        Me.IconBox17 = New GALVITRO2.PictureBoxNC()
        Me.IconBox18 = New GALVITRO2.PictureBoxNC()
        Me.IconBox19 = New GALVITRO2.PictureBoxNC()
        Me.IconBox20 = New GALVITRO2.PictureBoxNC()
        Me.BackgroundPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Controls.Add(Me.BorderPanel)
        Me.BackgroundPanel.Controls.Add(Me.CloseButton)
        Me.BackgroundPanel.Controls.Add(Me.ApplyButton)
        Me.BackgroundPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundPanel.Name = "BackgroundPanel"
        Me.BackgroundPanel.Padding = New System.Windows.Forms.Padding(10, 10, 10, 46)
        Me.BackgroundPanel.Size = New System.Drawing.Size(564, 476)
        Me.BackgroundPanel.TabIndex = 0
        '
        'BorderPanel
        '
        Me.BorderPanel.BackColor = System.Drawing.Color.White
        Me.BorderPanel.Controls.Add(Me.Label2)
        Me.BorderPanel.Controls.Add(Me.PreviewPicture)
        Me.BorderPanel.Controls.Add(Me.TitleLabel)
        Me.BorderPanel.Controls.Add(Me.SliceBox01)
        Me.BorderPanel.Controls.Add(Me.SliceBox02)
        Me.BorderPanel.Controls.Add(Me.SliceBox03)
        Me.BorderPanel.Controls.Add(Me.SliceBox04)
        Me.BorderPanel.Controls.Add(Me.SliceBox05)
        Me.BorderPanel.Controls.Add(Me.SliceBox06)
        Me.BorderPanel.Controls.Add(Me.SliceBox07)
        Me.BorderPanel.Controls.Add(Me.SliceBox08)
        Me.BorderPanel.Controls.Add(Me.SliceBox09)
        Me.BorderPanel.Controls.Add(Me.SliceBox10)
        Me.BorderPanel.Controls.Add(Me.SliceBox11)
        Me.BorderPanel.Controls.Add(Me.SliceBox12)
        Me.BorderPanel.Controls.Add(Me.SliceBox13)
        Me.BorderPanel.Controls.Add(Me.SliceBox14)
        Me.BorderPanel.Controls.Add(Me.SliceBox15)
        Me.BorderPanel.Controls.Add(Me.SliceBox16)
        Me.BorderPanel.Controls.Add(Me.SliceBox17)
        Me.BorderPanel.Controls.Add(Me.SliceBox18)
        Me.BorderPanel.Controls.Add(Me.SliceBox19)
        Me.BorderPanel.Controls.Add(Me.LeftPanel)
        Me.BorderPanel.Controls.Add(Me.RightPanel)
        Me.BorderPanel.Controls.Add(Me.IconBox01)
        Me.BorderPanel.Controls.Add(Me.IconBox02)
        Me.BorderPanel.Controls.Add(Me.IconBox03)
        Me.BorderPanel.Controls.Add(Me.IconBox04)
        Me.BorderPanel.Controls.Add(Me.IconBox05)
        Me.BorderPanel.Controls.Add(Me.IconBox06)
        Me.BorderPanel.Controls.Add(Me.IconBox07)
        Me.BorderPanel.Controls.Add(Me.IconBox08)
        Me.BorderPanel.Controls.Add(Me.IconBox09)
        Me.BorderPanel.Controls.Add(Me.IconBox10)
        Me.BorderPanel.Controls.Add(Me.IconBox11)
        Me.BorderPanel.Controls.Add(Me.IconBox12)
        Me.BorderPanel.Controls.Add(Me.IconBox13)
        Me.BorderPanel.Controls.Add(Me.IconBox14)
        Me.BorderPanel.Controls.Add(Me.IconBox15)
        Me.BorderPanel.Controls.Add(Me.IconBox16)
        Me.BorderPanel.Controls.Add(Me.IconBox17)
        Me.BorderPanel.Controls.Add(Me.IconBox18)
        Me.BorderPanel.Controls.Add(Me.IconBox19)
        Me.BorderPanel.Controls.Add(Me.IconBox20)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(564, 476)
        Me.BorderPanel.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 0
        '
        'PreviewPicture
        '
        Me.PreviewPicture.Location = New System.Drawing.Point(126, 10)
        Me.PreviewPicture.Name = "PreviewPicture"
        Me.PreviewPicture.Size = New System.Drawing.Size(60, 40)
        Me.PreviewPicture.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 56)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 2
        '
        'SliceBox01
        '
        Me.SliceBox01.Location = New System.Drawing.Point(126, 56)
        Me.SliceBox01.Name = "SliceBox01"
        Me.SliceBox01.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox01.TabIndex = 3
        '
        'SliceBox02
        '
        Me.SliceBox02.Location = New System.Drawing.Point(192, 56)
        Me.SliceBox02.Name = "SliceBox02"
        Me.SliceBox02.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox02.TabIndex = 4
        '
        'SliceBox03
        '
        Me.SliceBox03.Location = New System.Drawing.Point(258, 56)
        Me.SliceBox03.Name = "SliceBox03"
        Me.SliceBox03.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox03.TabIndex = 5
        '
        'SliceBox04
        '
        Me.SliceBox04.Location = New System.Drawing.Point(324, 56)
        Me.SliceBox04.Name = "SliceBox04"
        Me.SliceBox04.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox04.TabIndex = 6
        '
        'SliceBox05
        '
        Me.SliceBox05.Location = New System.Drawing.Point(390, 56)
        Me.SliceBox05.Name = "SliceBox05"
        Me.SliceBox05.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox05.TabIndex = 7
        '
        'SliceBox06
        '
        Me.SliceBox06.Location = New System.Drawing.Point(456, 56)
        Me.SliceBox06.Name = "SliceBox06"
        Me.SliceBox06.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox06.TabIndex = 8
        '
        'SliceBox07
        '
        Me.SliceBox07.Location = New System.Drawing.Point(10, 102)
        Me.SliceBox07.Name = "SliceBox07"
        Me.SliceBox07.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox07.TabIndex = 9
        '
        'SliceBox08
        '
        Me.SliceBox08.Location = New System.Drawing.Point(76, 102)
        Me.SliceBox08.Name = "SliceBox08"
        Me.SliceBox08.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox08.TabIndex = 10
        '
        'SliceBox09
        '
        Me.SliceBox09.Location = New System.Drawing.Point(142, 102)
        Me.SliceBox09.Name = "SliceBox09"
        Me.SliceBox09.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox09.TabIndex = 11
        '
        'SliceBox10
        '
        Me.SliceBox10.Location = New System.Drawing.Point(208, 102)
        Me.SliceBox10.Name = "SliceBox10"
        Me.SliceBox10.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox10.TabIndex = 12
        '
        'SliceBox11
        '
        Me.SliceBox11.Location = New System.Drawing.Point(274, 102)
        Me.SliceBox11.Name = "SliceBox11"
        Me.SliceBox11.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox11.TabIndex = 13
        '
        'SliceBox12
        '
        Me.SliceBox12.Location = New System.Drawing.Point(340, 102)
        Me.SliceBox12.Name = "SliceBox12"
        Me.SliceBox12.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox12.TabIndex = 14
        '
        'SliceBox13
        '
        Me.SliceBox13.Location = New System.Drawing.Point(406, 102)
        Me.SliceBox13.Name = "SliceBox13"
        Me.SliceBox13.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox13.TabIndex = 15
        '
        'SliceBox14
        '
        Me.SliceBox14.Location = New System.Drawing.Point(472, 102)
        Me.SliceBox14.Name = "SliceBox14"
        Me.SliceBox14.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox14.TabIndex = 16
        '
        'SliceBox15
        '
        Me.SliceBox15.Location = New System.Drawing.Point(10, 148)
        Me.SliceBox15.Name = "SliceBox15"
        Me.SliceBox15.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox15.TabIndex = 17
        '
        'SliceBox16
        '
        Me.SliceBox16.Location = New System.Drawing.Point(76, 148)
        Me.SliceBox16.Name = "SliceBox16"
        Me.SliceBox16.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox16.TabIndex = 18
        '
        'SliceBox17
        '
        Me.SliceBox17.Location = New System.Drawing.Point(142, 148)
        Me.SliceBox17.Name = "SliceBox17"
        Me.SliceBox17.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox17.TabIndex = 19
        '
        'SliceBox18
        '
        Me.SliceBox18.Location = New System.Drawing.Point(208, 148)
        Me.SliceBox18.Name = "SliceBox18"
        Me.SliceBox18.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox18.TabIndex = 20
        '
        'SliceBox19
        '
        Me.SliceBox19.Location = New System.Drawing.Point(274, 148)
        Me.SliceBox19.Name = "SliceBox19"
        Me.SliceBox19.Size = New System.Drawing.Size(60, 40)
        Me.SliceBox19.TabIndex = 21
        '
        'LeftPanel
        '
        Me.LeftPanel.Location = New System.Drawing.Point(10, 194)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(60, 30)
        Me.LeftPanel.TabIndex = 22
        '
        'RightPanel
        '
        Me.RightPanel.Location = New System.Drawing.Point(10, 230)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(60, 30)
        Me.RightPanel.TabIndex = 23
        '
        'IconBox01
        '
        Me.IconBox01.Location = New System.Drawing.Point(10, 266)
        Me.IconBox01.Name = "IconBox01"
        Me.IconBox01.Size = New System.Drawing.Size(60, 40)
        Me.IconBox01.TabIndex = 24
        '
        'IconBox02
        '
        Me.IconBox02.Location = New System.Drawing.Point(76, 266)
        Me.IconBox02.Name = "IconBox02"
        Me.IconBox02.Size = New System.Drawing.Size(60, 40)
        Me.IconBox02.TabIndex = 25
        '
        'IconBox03
        '
        Me.IconBox03.Location = New System.Drawing.Point(142, 266)
        Me.IconBox03.Name = "IconBox03"
        Me.IconBox03.Size = New System.Drawing.Size(60, 40)
        Me.IconBox03.TabIndex = 26
        '
        'IconBox04
        '
        Me.IconBox04.Location = New System.Drawing.Point(208, 266)
        Me.IconBox04.Name = "IconBox04"
        Me.IconBox04.Size = New System.Drawing.Size(60, 40)
        Me.IconBox04.TabIndex = 27
        '
        'IconBox05
        '
        Me.IconBox05.Location = New System.Drawing.Point(274, 266)
        Me.IconBox05.Name = "IconBox05"
        Me.IconBox05.Size = New System.Drawing.Size(60, 40)
        Me.IconBox05.TabIndex = 28
        '
        'IconBox06
        '
        Me.IconBox06.Location = New System.Drawing.Point(340, 266)
        Me.IconBox06.Name = "IconBox06"
        Me.IconBox06.Size = New System.Drawing.Size(60, 40)
        Me.IconBox06.TabIndex = 29
        '
        'IconBox07
        '
        Me.IconBox07.Location = New System.Drawing.Point(406, 266)
        Me.IconBox07.Name = "IconBox07"
        Me.IconBox07.Size = New System.Drawing.Size(60, 40)
        Me.IconBox07.TabIndex = 30
        '
        'IconBox08
        '
        Me.IconBox08.Location = New System.Drawing.Point(472, 266)
        Me.IconBox08.Name = "IconBox08"
        Me.IconBox08.Size = New System.Drawing.Size(60, 40)
        Me.IconBox08.TabIndex = 31
        '
        'IconBox09
        '
        Me.IconBox09.Location = New System.Drawing.Point(10, 312)
        Me.IconBox09.Name = "IconBox09"
        Me.IconBox09.Size = New System.Drawing.Size(60, 40)
        Me.IconBox09.TabIndex = 32
        '
        'IconBox10
        '
        Me.IconBox10.Location = New System.Drawing.Point(76, 312)
        Me.IconBox10.Name = "IconBox10"
        Me.IconBox10.Size = New System.Drawing.Size(60, 40)
        Me.IconBox10.TabIndex = 33
        '
        'IconBox11
        '
        Me.IconBox11.Location = New System.Drawing.Point(142, 312)
        Me.IconBox11.Name = "IconBox11"
        Me.IconBox11.Size = New System.Drawing.Size(60, 40)
        Me.IconBox11.TabIndex = 34
        '
        'IconBox12
        '
        Me.IconBox12.Location = New System.Drawing.Point(208, 312)
        Me.IconBox12.Name = "IconBox12"
        Me.IconBox12.Size = New System.Drawing.Size(60, 40)
        Me.IconBox12.TabIndex = 35
        '
        'IconBox13
        '
        Me.IconBox13.Location = New System.Drawing.Point(274, 312)
        Me.IconBox13.Name = "IconBox13"
        Me.IconBox13.Size = New System.Drawing.Size(60, 40)
        Me.IconBox13.TabIndex = 36
        '
        'IconBox14
        '
        Me.IconBox14.Location = New System.Drawing.Point(340, 312)
        Me.IconBox14.Name = "IconBox14"
        Me.IconBox14.Size = New System.Drawing.Size(60, 40)
        Me.IconBox14.TabIndex = 37
        '
        'IconBox15
        '
        Me.IconBox15.Location = New System.Drawing.Point(406, 312)
        Me.IconBox15.Name = "IconBox15"
        Me.IconBox15.Size = New System.Drawing.Size(60, 40)
        Me.IconBox15.TabIndex = 38
        '
        'IconBox16
        '
        Me.IconBox16.Location = New System.Drawing.Point(472, 312)
        Me.IconBox16.Name = "IconBox16"
        Me.IconBox16.Size = New System.Drawing.Size(60, 40)
        Me.IconBox16.TabIndex = 39
        '
        'IconBox17
        '
        Me.IconBox17.Location = New System.Drawing.Point(10, 358)
        Me.IconBox17.Name = "IconBox17"
        Me.IconBox17.Size = New System.Drawing.Size(60, 40)
        Me.IconBox17.TabIndex = 40
        '
        'IconBox18
        '
        Me.IconBox18.Location = New System.Drawing.Point(76, 358)
        Me.IconBox18.Name = "IconBox18"
        Me.IconBox18.Size = New System.Drawing.Size(60, 40)
        Me.IconBox18.TabIndex = 41
        '
        'IconBox19
        '
        Me.IconBox19.Location = New System.Drawing.Point(142, 358)
        Me.IconBox19.Name = "IconBox19"
        Me.IconBox19.Size = New System.Drawing.Size(60, 40)
        Me.IconBox19.TabIndex = 42
        '
        'IconBox20
        '
        Me.IconBox20.Location = New System.Drawing.Point(208, 358)
        Me.IconBox20.Name = "IconBox20"
        Me.IconBox20.Size = New System.Drawing.Size(60, 40)
        Me.IconBox20.TabIndex = 43
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(358, 440)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(454, 440)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 2
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'SaveSlicesFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(564, 476)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveSlicesFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.BackgroundPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents Label2 As LabelNC
    Friend WithEvents PreviewPicture As PictureBoxNC
    Friend WithEvents TitleLabel As LabelNC
    Friend WithEvents CloseButton As ButtonNC
    Friend WithEvents ApplyButton As ButtonNC
    Friend WithEvents SliceBox01 As PictureBoxNC
    Friend WithEvents SliceBox02 As PictureBoxNC
    Friend WithEvents SliceBox03 As PictureBoxNC
    Friend WithEvents SliceBox04 As PictureBoxNC
    Friend WithEvents SliceBox05 As PictureBoxNC
    Friend WithEvents SliceBox06 As PictureBoxNC
    Friend WithEvents SliceBox07 As PictureBoxNC
    Friend WithEvents SliceBox08 As PictureBoxNC
    Friend WithEvents SliceBox09 As PictureBoxNC
    Friend WithEvents SliceBox10 As PictureBoxNC
    Friend WithEvents SliceBox11 As PictureBoxNC
    Friend WithEvents SliceBox12 As PictureBoxNC
    Friend WithEvents SliceBox13 As PictureBoxNC
    Friend WithEvents SliceBox14 As PictureBoxNC
    Friend WithEvents SliceBox15 As PictureBoxNC
    Friend WithEvents SliceBox16 As PictureBoxNC
    Friend WithEvents SliceBox17 As PictureBoxNC
    Friend WithEvents SliceBox18 As PictureBoxNC
    Friend WithEvents SliceBox19 As PictureBoxNC
    Friend WithEvents BackgroundPanel As PanelFormBack
    Friend WithEvents BorderPanel As PanelBlueBorder
    Friend WithEvents LeftPanel As PanelNC
    Friend WithEvents RightPanel As PanelNC
    Friend WithEvents IconBox01 As PictureBoxNC
    Friend WithEvents IconBox02 As PictureBoxNC
    Friend WithEvents IconBox03 As PictureBoxNC
    Friend WithEvents IconBox04 As PictureBoxNC
    Friend WithEvents IconBox05 As PictureBoxNC
    Friend WithEvents IconBox06 As PictureBoxNC
    Friend WithEvents IconBox07 As PictureBoxNC
    Friend WithEvents IconBox08 As PictureBoxNC
    Friend WithEvents IconBox09 As PictureBoxNC
    Friend WithEvents IconBox10 As PictureBoxNC
    Friend WithEvents IconBox11 As PictureBoxNC
    Friend WithEvents IconBox12 As PictureBoxNC
    Friend WithEvents IconBox13 As PictureBoxNC
    Friend WithEvents IconBox14 As PictureBoxNC
    Friend WithEvents IconBox15 As PictureBoxNC
    Friend WithEvents IconBox16 As PictureBoxNC
    Friend WithEvents IconBox17 As PictureBoxNC
    Friend WithEvents IconBox18 As PictureBoxNC
    Friend WithEvents IconBox19 As PictureBoxNC
    Friend WithEvents IconBox20 As PictureBoxNC
End Class
