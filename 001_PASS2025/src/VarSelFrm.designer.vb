<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VarSelFrm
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
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.VariableList = New GALVITRO2.ListBoxNC()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.TopUnderline = New GALVITRO2.HeadingUnderline()
        Me.FirstRadio = New GALVITRO2.RadioButtonNC()
        Me.SecondRadio = New GALVITRO2.RadioButtonNC()
        Me.ThirdRadio = New GALVITRO2.RadioButtonNC()
        Me.FourthRadio = New GALVITRO2.RadioButtonNC()
        Me.FifthRadio = New GALVITRO2.RadioButtonNC()
        Me.SixthRadio = New GALVITRO2.RadioButtonNC()
        Me.SeventhRadio = New GALVITRO2.RadioButtonNC()
        Me.EighthRadio = New GALVITRO2.RadioButtonNC()
        Me.NinthRadio = New GALVITRO2.RadioButtonNC()
        Me.OptionCheckBox = New GALVITRO2.CheckBoxNC()
        Me.SelectAllCheckBox = New GALVITRO2.CheckBoxNC()
        Me.TextBox_SelVars = New GALVITRO2.TextBoxNC()
        Me.BottomUnderline = New GALVITRO2.HeadingUnderline()
        Me.InfoLabel = New GALVITRO2.LabelNC()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.SelectButton = New GALVITRO2.ButtonNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.BackPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.BorderPanel)
        Me.BackPanel.Controls.Add(Me.InfoLabel)
        Me.BackPanel.Controls.Add(Me.OkButton)
        Me.BackPanel.Controls.Add(Me.CancelButton)
        Me.BackPanel.Controls.Add(Me.SelectButton)
        Me.BackPanel.Controls.Add(Me.BrowseButton)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(500, 415)
        Me.BackPanel.TabIndex = 0
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(480, 360)
        Me.BorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.VariableList)
        Me.ContentPanel.Controls.Add(Me.HeaderPanel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(478, 358)
        Me.ContentPanel.TabIndex = 0
        '
        'VariableList
        '
        Me.VariableList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VariableList.IntegralHeight = False
        Me.VariableList.Location = New System.Drawing.Point(10, 122)
        Me.VariableList.MultiColumn = True
        Me.VariableList.Name = "VariableList"
        Me.VariableList.Size = New System.Drawing.Size(458, 226)
        Me.VariableList.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.TopUnderline)
        Me.HeaderPanel.Controls.Add(Me.FirstRadio)
        Me.HeaderPanel.Controls.Add(Me.SecondRadio)
        Me.HeaderPanel.Controls.Add(Me.ThirdRadio)
        Me.HeaderPanel.Controls.Add(Me.FourthRadio)
        Me.HeaderPanel.Controls.Add(Me.FifthRadio)
        Me.HeaderPanel.Controls.Add(Me.SixthRadio)
        Me.HeaderPanel.Controls.Add(Me.SeventhRadio)
        Me.HeaderPanel.Controls.Add(Me.EighthRadio)
        Me.HeaderPanel.Controls.Add(Me.NinthRadio)
        Me.HeaderPanel.Controls.Add(Me.OptionCheckBox)
        Me.HeaderPanel.Controls.Add(Me.SelectAllCheckBox)
        Me.HeaderPanel.Controls.Add(Me.TextBox_SelVars)
        Me.HeaderPanel.Controls.Add(Me.BottomUnderline)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 10)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(458, 112)
        Me.HeaderPanel.TabIndex = 1
        '
        'TopUnderline
        '
        Me.TopUnderline.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TopUnderline.LabelText = ""
        Me.TopUnderline.Location = New System.Drawing.Point(0, 0)
        Me.TopUnderline.Name = "TopUnderline"
        Me.TopUnderline.Size = New System.Drawing.Size(458, 16)
        Me.TopUnderline.TabIndex = 0
        Me.TopUnderline.TabStop = False
        '
        'FirstRadio
        '
        Me.FirstRadio.Location = New System.Drawing.Point(0, 20)
        Me.FirstRadio.Name = "FirstRadio"
        Me.FirstRadio.Size = New System.Drawing.Size(40, 20)
        Me.FirstRadio.TabIndex = 1
        '
        'SecondRadio
        '
        Me.SecondRadio.Location = New System.Drawing.Point(44, 20)
        Me.SecondRadio.Name = "SecondRadio"
        Me.SecondRadio.Size = New System.Drawing.Size(40, 20)
        Me.SecondRadio.TabIndex = 2
        '
        'ThirdRadio
        '
        Me.ThirdRadio.Location = New System.Drawing.Point(88, 20)
        Me.ThirdRadio.Name = "ThirdRadio"
        Me.ThirdRadio.Size = New System.Drawing.Size(40, 20)
        Me.ThirdRadio.TabIndex = 3
        '
        'FourthRadio
        '
        Me.FourthRadio.Location = New System.Drawing.Point(132, 20)
        Me.FourthRadio.Name = "FourthRadio"
        Me.FourthRadio.Size = New System.Drawing.Size(40, 20)
        Me.FourthRadio.TabIndex = 4
        '
        'FifthRadio
        '
        Me.FifthRadio.Location = New System.Drawing.Point(176, 20)
        Me.FifthRadio.Name = "FifthRadio"
        Me.FifthRadio.Size = New System.Drawing.Size(40, 20)
        Me.FifthRadio.TabIndex = 5
        '
        'SixthRadio
        '
        Me.SixthRadio.Location = New System.Drawing.Point(220, 20)
        Me.SixthRadio.Name = "SixthRadio"
        Me.SixthRadio.Size = New System.Drawing.Size(40, 20)
        Me.SixthRadio.TabIndex = 6
        '
        'SeventhRadio
        '
        Me.SeventhRadio.Location = New System.Drawing.Point(264, 20)
        Me.SeventhRadio.Name = "SeventhRadio"
        Me.SeventhRadio.Size = New System.Drawing.Size(40, 20)
        Me.SeventhRadio.TabIndex = 7
        '
        'EighthRadio
        '
        Me.EighthRadio.Location = New System.Drawing.Point(308, 20)
        Me.EighthRadio.Name = "EighthRadio"
        Me.EighthRadio.Size = New System.Drawing.Size(40, 20)
        Me.EighthRadio.TabIndex = 8
        '
        'NinthRadio
        '
        Me.NinthRadio.Location = New System.Drawing.Point(352, 20)
        Me.NinthRadio.Name = "NinthRadio"
        Me.NinthRadio.Size = New System.Drawing.Size(40, 20)
        Me.NinthRadio.TabIndex = 9
        '
        'OptionCheckBox
        '
        Me.OptionCheckBox.Location = New System.Drawing.Point(0, 44)
        Me.OptionCheckBox.Name = "OptionCheckBox"
        Me.OptionCheckBox.Size = New System.Drawing.Size(220, 20)
        Me.OptionCheckBox.TabIndex = 10
        '
        'SelectAllCheckBox
        '
        Me.SelectAllCheckBox.Location = New System.Drawing.Point(230, 44)
        Me.SelectAllCheckBox.Name = "SelectAllCheckBox"
        Me.SelectAllCheckBox.Size = New System.Drawing.Size(220, 20)
        Me.SelectAllCheckBox.TabIndex = 11
        '
        'TextBox_SelVars
        '
        Me.TextBox_SelVars.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_SelVars.Location = New System.Drawing.Point(0, 68)
        Me.TextBox_SelVars.Name = "TextBox_SelVars"
        Me.TextBox_SelVars.Size = New System.Drawing.Size(458, 20)
        Me.TextBox_SelVars.TabIndex = 12
        '
        'BottomUnderline
        '
        Me.BottomUnderline.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BottomUnderline.LabelText = ""
        Me.BottomUnderline.Location = New System.Drawing.Point(0, 92)
        Me.BottomUnderline.Name = "BottomUnderline"
        Me.BottomUnderline.Size = New System.Drawing.Size(458, 16)
        Me.BottomUnderline.TabIndex = 13
        Me.BottomUnderline.TabStop = False
        '
        'InfoLabel
        '
        Me.InfoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InfoLabel.Location = New System.Drawing.Point(10, 384)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(120, 16)
        Me.InfoLabel.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(136, 380)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(84, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(224, 380)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(84, 25)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SelectButton
        '
        Me.SelectButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectButton.Location = New System.Drawing.Point(312, 380)
        Me.SelectButton.Name = "SelectButton"
        Me.SelectButton.Size = New System.Drawing.Size(84, 25)
        Me.SelectButton.TabIndex = 4
        Me.SelectButton.UseVisualStyleBackColor = True
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Location = New System.Drawing.Point(400, 380)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(84, 25)
        Me.BrowseButton.TabIndex = 5
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'VarSelFrm
        '
        Me.AcceptButton = Me.SelectButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.BrowseButton
        Me.ClientSize = New System.Drawing.Size(500, 415)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VarSelFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.BackPanel.PerformLayout()
        Me.BorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FirstRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents VariableList As GALVITRO2.ListBoxNC
    Friend WithEvents SecondRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ThirdRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents FourthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents FifthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SixthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SeventhRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents EighthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents NinthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents SelectAllCheckBox As GALVITRO2.CheckBoxNC
    Public WithEvents TextBox_SelVars As GALVITRO2.TextBoxNC
    Friend WithEvents InfoLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents SelectButton As GALVITRO2.ButtonNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents TopUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents BottomUnderline As GALVITRO2.HeadingUnderline
End Class
