<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallValidationFrm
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
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.TopBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.SubHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SubPanel = New GALVITRO2.PanelNC()
        Me.CheckPanel = New GALVITRO2.PanelNC()
        Me.CheckBoxOne = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxTwo = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxThree = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxFour = New GALVITRO2.CheckBoxNC()
        Me.FooterHeading = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.HeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.PathTextBox = New GALVITRO2.TextBoxNC()
        Me.StartButton = New GALVITRO2.ButtonNC()
        Me.FooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.BackButton = New GALVITRO2.ButtonOrange()
        Me.NextButton = New GALVITRO2.ButtonNC()
        Me.ToolTip = New GALVITRO2.ToolTipNC()
        Me.BackPanel.SuspendLayout()
        Me.TopBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SubHeadingPanel.SuspendLayout()
        Me.SubPanel.SuspendLayout()
        Me.CheckPanel.SuspendLayout()
        Me.FooterHeading.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.HeadingPanel.SuspendLayout()
        Me.FooterBorderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.TopBorderPanel)
        Me.BackPanel.Controls.Add(Me.FooterBorderPanel)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(460, 380)
        Me.BackPanel.TabIndex = 0
        '
        'TopBorderPanel
        '
        Me.TopBorderPanel.Controls.Add(Me.ContentPanel)
        Me.TopBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.TopBorderPanel.Name = "TopBorderPanel"
        Me.TopBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TopBorderPanel.Size = New System.Drawing.Size(440, 317)
        Me.TopBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.SubHeadingPanel)
        Me.ContentPanel.Controls.Add(Me.FooterHeading)
        Me.ContentPanel.Controls.Add(Me.HeadingPanel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(438, 315)
        Me.ContentPanel.TabIndex = 0
        '
        'SubHeadingPanel
        '
        Me.SubHeadingPanel.Controls.Add(Me.SubPanel)
        Me.SubHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubHeadingPanel.LabelText = ""
        Me.SubHeadingPanel.Location = New System.Drawing.Point(10, 68)
        Me.SubHeadingPanel.Name = "SubHeadingPanel"
        Me.SubHeadingPanel.Size = New System.Drawing.Size(418, 185)
        Me.SubHeadingPanel.TabIndex = 0
        '
        'SubPanel
        '
        Me.SubPanel.Controls.Add(Me.CheckPanel)
        Me.SubPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubPanel.Location = New System.Drawing.Point(0, 17)
        Me.SubPanel.Name = "SubPanel"
        Me.SubPanel.Size = New System.Drawing.Size(418, 168)
        Me.SubPanel.TabIndex = 0
        '
        'CheckPanel
        '
        Me.CheckPanel.Controls.Add(Me.CheckBoxOne)
        Me.CheckPanel.Controls.Add(Me.CheckBoxTwo)
        Me.CheckPanel.Controls.Add(Me.CheckBoxThree)
        Me.CheckPanel.Controls.Add(Me.CheckBoxFour)
        Me.CheckPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckPanel.Location = New System.Drawing.Point(0, 0)
        Me.CheckPanel.Name = "CheckPanel"
        Me.CheckPanel.Size = New System.Drawing.Size(418, 168)
        Me.CheckPanel.TabIndex = 0
        '
        'CheckBoxOne
        '
        Me.CheckBoxOne.Location = New System.Drawing.Point(0, 4)
        Me.CheckBoxOne.Name = "CheckBoxOne"
        Me.CheckBoxOne.Size = New System.Drawing.Size(400, 20)
        Me.CheckBoxOne.TabIndex = 0
        '
        'CheckBoxTwo
        '
        Me.CheckBoxTwo.Location = New System.Drawing.Point(0, 26)
        Me.CheckBoxTwo.Name = "CheckBoxTwo"
        Me.CheckBoxTwo.Size = New System.Drawing.Size(400, 20)
        Me.CheckBoxTwo.TabIndex = 1
        '
        'CheckBoxThree
        '
        Me.CheckBoxThree.Location = New System.Drawing.Point(0, 48)
        Me.CheckBoxThree.Name = "CheckBoxThree"
        Me.CheckBoxThree.Size = New System.Drawing.Size(400, 20)
        Me.CheckBoxThree.TabIndex = 2
        '
        'CheckBoxFour
        '
        Me.CheckBoxFour.Location = New System.Drawing.Point(0, 70)
        Me.CheckBoxFour.Name = "CheckBoxFour"
        Me.CheckBoxFour.Size = New System.Drawing.Size(400, 20)
        Me.CheckBoxFour.TabIndex = 3
        '
        'FooterHeading
        '
        Me.FooterHeading.Controls.Add(Me.BottomPanel)
        Me.FooterHeading.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterHeading.LabelText = ""
        Me.FooterHeading.Location = New System.Drawing.Point(10, 253)
        Me.FooterHeading.Name = "FooterHeading"
        Me.FooterHeading.Size = New System.Drawing.Size(418, 52)
        Me.FooterHeading.TabIndex = 1
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.ProgressBar)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.Location = New System.Drawing.Point(0, 17)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(418, 35)
        Me.BottomPanel.TabIndex = 0
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.Location = New System.Drawing.Point(0, 4)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(416, 20)
        Me.ProgressBar.TabIndex = 0
        '
        'HeadingPanel
        '
        Me.HeadingPanel.Controls.Add(Me.PathTextBox)
        Me.HeadingPanel.Controls.Add(Me.StartButton)
        Me.HeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel.LabelText = ""
        Me.HeadingPanel.Location = New System.Drawing.Point(10, 10)
        Me.HeadingPanel.Name = "HeadingPanel"
        Me.HeadingPanel.Size = New System.Drawing.Size(418, 58)
        Me.HeadingPanel.TabIndex = 2
        '
        'PathTextBox
        '
        Me.PathTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PathTextBox.Location = New System.Drawing.Point(0, 26)
        Me.PathTextBox.Name = "PathTextBox"
        Me.PathTextBox.Size = New System.Drawing.Size(320, 20)
        Me.PathTextBox.TabIndex = 0
        '
        'StartButton
        '
        Me.StartButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StartButton.Location = New System.Drawing.Point(326, 24)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(90, 25)
        Me.StartButton.TabIndex = 1
        Me.StartButton.UseVisualStyleBackColor = True
        '
        'FooterBorderPanel
        '
        Me.FooterBorderPanel.Controls.Add(Me.FooterPanel)
        Me.FooterBorderPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterBorderPanel.Location = New System.Drawing.Point(10, 327)
        Me.FooterBorderPanel.Name = "FooterBorderPanel"
        Me.FooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel.Size = New System.Drawing.Size(440, 43)
        Me.FooterBorderPanel.TabIndex = 1
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.BackButton)
        Me.FooterPanel.Controls.Add(Me.NextButton)
        Me.FooterPanel.BackColor = System.Drawing.Color.White
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.Location = New System.Drawing.Point(1, 1)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(438, 41)
        Me.FooterPanel.TabIndex = 0
        '
        'BackButton
        '
        Me.BackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BackButton.Location = New System.Drawing.Point(8, 8)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(90, 25)
        Me.BackButton.TabIndex = 0
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'NextButton
        '
        Me.NextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextButton.Location = New System.Drawing.Point(340, 8)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(90, 25)
        Me.NextButton.TabIndex = 1
        Me.NextButton.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        '
        'InstallValidationFrm
        '
        Me.AcceptButton = Me.NextButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(460, 380)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InstallValidationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.TopBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.SubHeadingPanel.ResumeLayout(False)
        Me.SubPanel.ResumeLayout(False)
        Me.CheckPanel.ResumeLayout(False)
        Me.CheckPanel.PerformLayout()
        Me.FooterHeading.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.HeadingPanel.ResumeLayout(False)
        Me.HeadingPanel.PerformLayout()
        Me.FooterBorderPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents PathTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents StartButton As GALVITRO2.ButtonNC
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents HeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FooterBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SubPanel As GALVITRO2.PanelNC
    Friend WithEvents SubHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents CheckPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents ToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents CheckBoxOne As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxTwo As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxThree As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxFour As GALVITRO2.CheckBoxNC
    Friend WithEvents NextButton As GALVITRO2.ButtonNC
    Friend WithEvents FooterHeading As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents BackButton As GALVITRO2.ButtonOrange

End Class
