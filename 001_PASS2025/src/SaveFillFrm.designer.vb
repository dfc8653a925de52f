Imports System.ComponentModel
Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveFillFrm
    Inherits System.Windows.Forms.Form

    'Ovveride dispose alla classe padre per la pulizia dei componenti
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.PreviewBox = New GALVITRO2.PictureBoxNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.SaveButton = New GALVITRO2.ButtonNC()
        Me.FillCell01 = New GALVITRO2.PictureBoxNC()
        Me.FillCell02 = New GALVITRO2.PictureBoxNC()
        Me.FillCell03 = New GALVITRO2.PictureBoxNC()
        Me.FillCell04 = New GALVITRO2.PictureBoxNC()
        Me.FillCell05 = New GALVITRO2.PictureBoxNC()
        Me.FillCell06 = New GALVITRO2.PictureBoxNC()
        Me.FillCell07 = New GALVITRO2.PictureBoxNC()
        Me.FillCell08 = New GALVITRO2.PictureBoxNC()
        Me.FillCell09 = New GALVITRO2.PictureBoxNC()
        Me.FillCell10 = New GALVITRO2.PictureBoxNC()
        Me.FillCell11 = New GALVITRO2.PictureBoxNC()
        Me.FillCell12 = New GALVITRO2.PictureBoxNC()
        Me.FillCell13 = New GALVITRO2.PictureBoxNC()
        Me.FillCell14 = New GALVITRO2.PictureBoxNC()
        Me.FillCell15 = New GALVITRO2.PictureBoxNC()
        Me.FillCell16 = New GALVITRO2.PictureBoxNC()
        Me.FillCell17 = New GALVITRO2.PictureBoxNC()
        Me.FillCell18 = New GALVITRO2.PictureBoxNC()
        Me.FillCell19 = New GALVITRO2.PictureBoxNC()
        Me.FillCell20 = New GALVITRO2.PictureBoxNC()
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.BackPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.FooterPanel)
        Me.BackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.BackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.BackPanel.Size = New System.Drawing.Size(564, 264)
        Me.BackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Controls.Add(Me.SaveButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(544, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(358, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.UseVisualStyleBackColor = True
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
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(564, 264)
        Me.BlueBorderPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.Label2)
        Me.ContentPanel.Controls.Add(Me.PreviewBox)
        Me.ContentPanel.Controls.Add(Me.StatusLabel)
        Me.ContentPanel.Controls.Add(Me.FillCell01)
        Me.ContentPanel.Controls.Add(Me.FillCell02)
        Me.ContentPanel.Controls.Add(Me.FillCell03)
        Me.ContentPanel.Controls.Add(Me.FillCell04)
        Me.ContentPanel.Controls.Add(Me.FillCell05)
        Me.ContentPanel.Controls.Add(Me.FillCell06)
        Me.ContentPanel.Controls.Add(Me.FillCell07)
        Me.ContentPanel.Controls.Add(Me.FillCell08)
        Me.ContentPanel.Controls.Add(Me.FillCell09)
        Me.ContentPanel.Controls.Add(Me.FillCell10)
        Me.ContentPanel.Controls.Add(Me.FillCell11)
        Me.ContentPanel.Controls.Add(Me.FillCell12)
        Me.ContentPanel.Controls.Add(Me.FillCell13)
        Me.ContentPanel.Controls.Add(Me.FillCell14)
        Me.ContentPanel.Controls.Add(Me.FillCell15)
        Me.ContentPanel.Controls.Add(Me.FillCell16)
        Me.ContentPanel.Controls.Add(Me.FillCell17)
        Me.ContentPanel.Controls.Add(Me.FillCell18)
        Me.ContentPanel.Controls.Add(Me.FillCell19)
        Me.ContentPanel.Controls.Add(Me.FillCell20)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(564, 264)
        Me.ContentPanel.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 0
        '
        'PreviewBox
        '
        Me.PreviewBox.Location = New System.Drawing.Point(126, 10)
        Me.PreviewBox.Name = "PreviewBox"
        Me.PreviewBox.Size = New System.Drawing.Size(60, 40)
        Me.PreviewBox.TabIndex = 1
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(10, 56)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(110, 20)
        Me.StatusLabel.TabIndex = 2
        '
        'FillCell01
        '
        Me.FillCell01.Location = New System.Drawing.Point(126, 56)
        Me.FillCell01.Name = "FillCell01"
        Me.FillCell01.Size = New System.Drawing.Size(60, 40)
        Me.FillCell01.TabIndex = 3
        '
        'FillCell02
        '
        Me.FillCell02.Location = New System.Drawing.Point(192, 56)
        Me.FillCell02.Name = "FillCell02"
        Me.FillCell02.Size = New System.Drawing.Size(60, 40)
        Me.FillCell02.TabIndex = 4
        '
        'FillCell03
        '
        Me.FillCell03.Location = New System.Drawing.Point(258, 56)
        Me.FillCell03.Name = "FillCell03"
        Me.FillCell03.Size = New System.Drawing.Size(60, 40)
        Me.FillCell03.TabIndex = 5
        '
        'FillCell04
        '
        Me.FillCell04.Location = New System.Drawing.Point(324, 56)
        Me.FillCell04.Name = "FillCell04"
        Me.FillCell04.Size = New System.Drawing.Size(60, 40)
        Me.FillCell04.TabIndex = 6
        '
        'FillCell05
        '
        Me.FillCell05.Location = New System.Drawing.Point(390, 56)
        Me.FillCell05.Name = "FillCell05"
        Me.FillCell05.Size = New System.Drawing.Size(60, 40)
        Me.FillCell05.TabIndex = 7
        '
        'FillCell06
        '
        Me.FillCell06.Location = New System.Drawing.Point(456, 56)
        Me.FillCell06.Name = "FillCell06"
        Me.FillCell06.Size = New System.Drawing.Size(60, 40)
        Me.FillCell06.TabIndex = 8
        '
        'FillCell07
        '
        Me.FillCell07.Location = New System.Drawing.Point(10, 102)
        Me.FillCell07.Name = "FillCell07"
        Me.FillCell07.Size = New System.Drawing.Size(60, 40)
        Me.FillCell07.TabIndex = 9
        '
        'FillCell08
        '
        Me.FillCell08.Location = New System.Drawing.Point(76, 102)
        Me.FillCell08.Name = "FillCell08"
        Me.FillCell08.Size = New System.Drawing.Size(60, 40)
        Me.FillCell08.TabIndex = 10
        '
        'FillCell09
        '
        Me.FillCell09.Location = New System.Drawing.Point(142, 102)
        Me.FillCell09.Name = "FillCell09"
        Me.FillCell09.Size = New System.Drawing.Size(60, 40)
        Me.FillCell09.TabIndex = 11
        '
        'FillCell10
        '
        Me.FillCell10.Location = New System.Drawing.Point(208, 102)
        Me.FillCell10.Name = "FillCell10"
        Me.FillCell10.Size = New System.Drawing.Size(60, 40)
        Me.FillCell10.TabIndex = 12
        '
        'FillCell11
        '
        Me.FillCell11.Location = New System.Drawing.Point(274, 102)
        Me.FillCell11.Name = "FillCell11"
        Me.FillCell11.Size = New System.Drawing.Size(60, 40)
        Me.FillCell11.TabIndex = 13
        '
        'FillCell12
        '
        Me.FillCell12.Location = New System.Drawing.Point(340, 102)
        Me.FillCell12.Name = "FillCell12"
        Me.FillCell12.Size = New System.Drawing.Size(60, 40)
        Me.FillCell12.TabIndex = 14
        '
        'FillCell13
        '
        Me.FillCell13.Location = New System.Drawing.Point(406, 102)
        Me.FillCell13.Name = "FillCell13"
        Me.FillCell13.Size = New System.Drawing.Size(60, 40)
        Me.FillCell13.TabIndex = 15
        '
        'FillCell14
        '
        Me.FillCell14.Location = New System.Drawing.Point(472, 102)
        Me.FillCell14.Name = "FillCell14"
        Me.FillCell14.Size = New System.Drawing.Size(60, 40)
        Me.FillCell14.TabIndex = 16
        '
        'FillCell15
        '
        Me.FillCell15.Location = New System.Drawing.Point(10, 148)
        Me.FillCell15.Name = "FillCell15"
        Me.FillCell15.Size = New System.Drawing.Size(60, 40)
        Me.FillCell15.TabIndex = 17
        '
        'FillCell16
        '
        Me.FillCell16.Location = New System.Drawing.Point(76, 148)
        Me.FillCell16.Name = "FillCell16"
        Me.FillCell16.Size = New System.Drawing.Size(60, 40)
        Me.FillCell16.TabIndex = 18
        '
        'FillCell17
        '
        Me.FillCell17.Location = New System.Drawing.Point(142, 148)
        Me.FillCell17.Name = "FillCell17"
        Me.FillCell17.Size = New System.Drawing.Size(60, 40)
        Me.FillCell17.TabIndex = 19
        '
        'FillCell18
        '
        Me.FillCell18.Location = New System.Drawing.Point(208, 148)
        Me.FillCell18.Name = "FillCell18"
        Me.FillCell18.Size = New System.Drawing.Size(60, 40)
        Me.FillCell18.TabIndex = 20
        '
        'FillCell19
        '
        Me.FillCell19.Location = New System.Drawing.Point(274, 148)
        Me.FillCell19.Name = "FillCell19"
        Me.FillCell19.Size = New System.Drawing.Size(60, 40)
        Me.FillCell19.TabIndex = 21
        '
        'FillCell20
        '
        Me.FillCell20.Location = New System.Drawing.Point(340, 148)
        Me.FillCell20.Name = "FillCell20"
        Me.FillCell20.Size = New System.Drawing.Size(60, 40)
        Me.FillCell20.TabIndex = 22
        '
        'SaveFillFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(564, 264)
        Me.Controls.Add(Me.BackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveFillFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FooterPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.BackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As LabelNC
    Friend WithEvents PreviewBox As PictureBoxNC
    Friend WithEvents StatusLabel As LabelNC
    Friend Shadows WithEvents CancelButton As ButtonNC
    Friend WithEvents SaveButton As ButtonNC
    Friend WithEvents FillCell01 As PictureBoxNC
    Friend WithEvents FillCell02 As PictureBoxNC
    Friend WithEvents FillCell03 As PictureBoxNC
    Friend WithEvents FillCell04 As PictureBoxNC
    Friend WithEvents FillCell05 As PictureBoxNC
    Friend WithEvents FillCell06 As PictureBoxNC
    Friend WithEvents FillCell07 As PictureBoxNC
    Friend WithEvents FillCell08 As PictureBoxNC
    Friend WithEvents FillCell09 As PictureBoxNC
    Friend WithEvents FillCell10 As PictureBoxNC
    Friend WithEvents FillCell11 As PictureBoxNC
    Friend WithEvents FillCell12 As PictureBoxNC
    Friend WithEvents FillCell13 As PictureBoxNC
    Friend WithEvents FillCell14 As PictureBoxNC
    Friend WithEvents FillCell15 As PictureBoxNC
    Friend WithEvents FillCell16 As PictureBoxNC
    Friend WithEvents FillCell17 As PictureBoxNC
    Friend WithEvents FillCell18 As PictureBoxNC
    Friend WithEvents FillCell19 As PictureBoxNC
    Friend WithEvents FillCell20 As PictureBoxNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
End Class
