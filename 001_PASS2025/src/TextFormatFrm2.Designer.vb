<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextFormatFrm2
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FontNameLabel = New GALVITRO2.LabelNC()
        Me.FontSizeLabel = New GALVITRO2.LabelNC()
        Me.FontNameBox = New GALVITRO2.ComboBoxNC()
        Me.FontSizeCaption = New GALVITRO2.LabelNC()
        Me.ColorCaption = New GALVITRO2.LabelNC()
        Me.FontSizeSpin = New GALVITRO2.SpinBoxNC()
        Me.ColorButton = New GALVITRO2.SplitButton()
        Me.LeftFormBack = New GALVITRO2.PanelFormBack()
        Me.LeftBlueBorder = New GALVITRO2.PanelBlueBorder()
        Me.RightFormBack = New GALVITRO2.PanelFormBack()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.PreviewCaption = New GALVITRO2.LabelNC()
        Me.SampleCaption = New GALVITRO2.LabelNC()
        Me.PreviewBlueBorder = New GALVITRO2.PanelBlueBorder()
        Me.SampleBlueBorder = New GALVITRO2.PanelBlueBorder()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.SamplePanel = New GALVITRO2.PanelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.BoldCheck = New GALVITRO2.CheckBoxNC()
        Me.ItalicCheck = New GALVITRO2.CheckBoxNC()
        Me.UnderlineCheck = New GALVITRO2.CheckBoxNC()
        Me.TransparencyCaption = New GALVITRO2.LabelNC()
        Me.TransparencyPanel = New GALVITRO2.PanelNC()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpin = New GALVITRO2.SpinBoxNC()
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.LeftHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.RightHeadingUnderline = New GALVITRO2.HeadingUnderline()
        CType(Me.FontSizeSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LeftFormBack.SuspendLayout()
        Me.LeftBlueBorder.SuspendLayout()
        Me.RightFormBack.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.PreviewBlueBorder.SuspendLayout()
        Me.SampleBlueBorder.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.SamplePanel.SuspendLayout()
        Me.TransparencyPanel.SuspendLayout()
        CType(Me.TransparencySpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LeftFormBack
        '
        Me.LeftFormBack.Controls.Add(Me.ButtonPanel)
        Me.LeftFormBack.Controls.Add(Me.LeftBlueBorder)
        Me.LeftFormBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftFormBack.Name = "LeftFormBack"
        Me.LeftFormBack.Padding = New System.Windows.Forms.Padding(10)
        Me.LeftFormBack.Size = New System.Drawing.Size(464, 654)
        Me.LeftFormBack.TabIndex = 0
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.OkButton)
        Me.ButtonPanel.Controls.Add(Me.CancelButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(444, 44)
        Me.ButtonPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(258, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(354, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'LeftBlueBorder
        '
        Me.LeftBlueBorder.BackColor = System.Drawing.Color.White
        Me.LeftBlueBorder.Controls.Add(Me.FontNameLabel)
        Me.LeftBlueBorder.Controls.Add(Me.FontSizeLabel)
        Me.LeftBlueBorder.Controls.Add(Me.FontNameBox)
        Me.LeftBlueBorder.Controls.Add(Me.FontSizeCaption)
        Me.LeftBlueBorder.Controls.Add(Me.ColorCaption)
        Me.LeftBlueBorder.Controls.Add(Me.FontSizeSpin)
        Me.LeftBlueBorder.Controls.Add(Me.ColorButton)
        Me.LeftBlueBorder.Controls.Add(Me.PreviewPanel)
        Me.LeftBlueBorder.Controls.Add(Me.SamplePanel)
        Me.LeftBlueBorder.Controls.Add(Me.Label2)
        Me.LeftBlueBorder.Controls.Add(Me.BoldCheck)
        Me.LeftBlueBorder.Controls.Add(Me.ItalicCheck)
        Me.LeftBlueBorder.Controls.Add(Me.UnderlineCheck)
        Me.LeftBlueBorder.Controls.Add(Me.TransparencyPanel)
        Me.LeftBlueBorder.Controls.Add(Me.LeftPanel)
        Me.LeftBlueBorder.Controls.Add(Me.RightPanel)
        Me.LeftBlueBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftBlueBorder.Name = "LeftBlueBorder"
        Me.LeftBlueBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.LeftBlueBorder.Size = New System.Drawing.Size(464, 654)
        Me.LeftBlueBorder.TabIndex = 1
        '
        'FontNameLabel
        '
        Me.FontNameLabel.Location = New System.Drawing.Point(10, 10)
        Me.FontNameLabel.Name = "FontNameLabel"
        Me.FontNameLabel.Size = New System.Drawing.Size(110, 20)
        Me.FontNameLabel.TabIndex = 0
        '
        'FontSizeLabel
        '
        Me.FontSizeLabel.Location = New System.Drawing.Point(10, 38)
        Me.FontSizeLabel.Name = "FontSizeLabel"
        Me.FontSizeLabel.Size = New System.Drawing.Size(110, 20)
        Me.FontSizeLabel.TabIndex = 1
        '
        'FontNameBox
        '
        Me.FontNameBox.FormattingEnabled = True
        Me.FontNameBox.Location = New System.Drawing.Point(126, 10)
        Me.FontNameBox.Name = "FontNameBox"
        Me.FontNameBox.Size = New System.Drawing.Size(150, 22)
        Me.FontNameBox.TabIndex = 2
        '
        'FontSizeCaption
        '
        Me.FontSizeCaption.Location = New System.Drawing.Point(10, 66)
        Me.FontSizeCaption.Name = "FontSizeCaption"
        Me.FontSizeCaption.Size = New System.Drawing.Size(110, 20)
        Me.FontSizeCaption.TabIndex = 3
        '
        'ColorCaption
        '
        Me.ColorCaption.Location = New System.Drawing.Point(10, 92)
        Me.ColorCaption.Name = "ColorCaption"
        Me.ColorCaption.Size = New System.Drawing.Size(110, 20)
        Me.ColorCaption.TabIndex = 4
        '
        'FontSizeSpin
        '
        Me.FontSizeSpin.Location = New System.Drawing.Point(126, 38)
        Me.FontSizeSpin.Name = "FontSizeSpin"
        Me.FontSizeSpin.Size = New System.Drawing.Size(70, 22)
        Me.FontSizeSpin.TabIndex = 5
        '
        'ColorButton
        '
        Me.ColorButton.AnimationSpeed = 0
        Me.ColorButton.ButtonCount = 36
        Me.ColorButton.ButtonHeight = 30
        Me.ColorButton.ButtonWidth = 30
        Me.ColorButton.ColumnCount = 9
        Me.ColorButton.CustomButtonShow = True
        Me.ColorButton.Location = New System.Drawing.Point(126, 92)
        Me.ColorButton.Name = "ColorButton"
        Me.ColorButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorButton.TabIndex = 6
        Me.ColorButton.UseVisualStyleBackColor = True
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.PreviewCaption)
        Me.PreviewPanel.Controls.Add(Me.PreviewBlueBorder)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 124)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(130, 82)
        Me.PreviewPanel.TabIndex = 7
        '
        'PreviewCaption
        '
        Me.PreviewCaption.Location = New System.Drawing.Point(10, 10)
        Me.PreviewCaption.Name = "PreviewCaption"
        Me.PreviewCaption.Size = New System.Drawing.Size(110, 20)
        Me.PreviewCaption.TabIndex = 0
        '
        'PreviewBlueBorder
        '
        Me.PreviewBlueBorder.Location = New System.Drawing.Point(10, 36)
        Me.PreviewBlueBorder.Name = "PreviewBlueBorder"
        Me.PreviewBlueBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.PreviewBlueBorder.Size = New System.Drawing.Size(60, 30)
        Me.PreviewBlueBorder.TabIndex = 1
        '
        'SamplePanel
        '
        Me.SamplePanel.Controls.Add(Me.SampleCaption)
        Me.SamplePanel.Controls.Add(Me.SampleBlueBorder)
        Me.SamplePanel.Location = New System.Drawing.Point(10, 212)
        Me.SamplePanel.Name = "SamplePanel"
        Me.SamplePanel.Size = New System.Drawing.Size(130, 82)
        Me.SamplePanel.TabIndex = 8
        '
        'SampleCaption
        '
        Me.SampleCaption.Location = New System.Drawing.Point(10, 10)
        Me.SampleCaption.Name = "SampleCaption"
        Me.SampleCaption.Size = New System.Drawing.Size(110, 20)
        Me.SampleCaption.TabIndex = 0
        '
        'SampleBlueBorder
        '
        Me.SampleBlueBorder.Location = New System.Drawing.Point(10, 36)
        Me.SampleBlueBorder.Name = "SampleBlueBorder"
        Me.SampleBlueBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.SampleBlueBorder.Size = New System.Drawing.Size(60, 30)
        Me.SampleBlueBorder.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 300)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 9
        '
        'BoldCheck
        '
        Me.BoldCheck.Location = New System.Drawing.Point(126, 300)
        Me.BoldCheck.Name = "BoldCheck"
        Me.BoldCheck.Size = New System.Drawing.Size(150, 22)
        Me.BoldCheck.TabIndex = 10
        Me.BoldCheck.UseVisualStyleBackColor = True
        '
        'ItalicCheck
        '
        Me.ItalicCheck.Location = New System.Drawing.Point(282, 300)
        Me.ItalicCheck.Name = "ItalicCheck"
        Me.ItalicCheck.Size = New System.Drawing.Size(150, 22)
        Me.ItalicCheck.TabIndex = 11
        Me.ItalicCheck.UseVisualStyleBackColor = True
        '
        'UnderlineCheck
        '
        Me.UnderlineCheck.Location = New System.Drawing.Point(10, 328)
        Me.UnderlineCheck.Name = "UnderlineCheck"
        Me.UnderlineCheck.Size = New System.Drawing.Size(150, 22)
        Me.UnderlineCheck.TabIndex = 12
        Me.UnderlineCheck.UseVisualStyleBackColor = True
        '
        'TransparencyPanel
        '
        Me.TransparencyPanel.Controls.Add(Me.TransparencyCaption)
        Me.TransparencyPanel.Controls.Add(Me.TransparencyLabel)
        Me.TransparencyPanel.Controls.Add(Me.TransparencySpin)
        Me.TransparencyPanel.Location = New System.Drawing.Point(10, 356)
        Me.TransparencyPanel.Name = "TransparencyPanel"
        Me.TransparencyPanel.Size = New System.Drawing.Size(206, 68)
        Me.TransparencyPanel.TabIndex = 13
        '
        'TransparencyCaption
        '
        Me.TransparencyCaption.Location = New System.Drawing.Point(10, 10)
        Me.TransparencyCaption.Name = "TransparencyCaption"
        Me.TransparencyCaption.Size = New System.Drawing.Size(110, 20)
        Me.TransparencyCaption.TabIndex = 0
        '
        'TransparencyLabel
        '
        Me.TransparencyLabel.Location = New System.Drawing.Point(10, 36)
        Me.TransparencyLabel.Name = "TransparencyLabel"
        Me.TransparencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.TransparencyLabel.TabIndex = 1
        '
        'TransparencySpin
        '
        Me.TransparencySpin.Location = New System.Drawing.Point(126, 36)
        Me.TransparencySpin.Name = "TransparencySpin"
        Me.TransparencySpin.Size = New System.Drawing.Size(70, 22)
        Me.TransparencySpin.TabIndex = 2
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.LeftHeadingUnderline)
        Me.LeftPanel.Location = New System.Drawing.Point(10, 430)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(60, 50)
        Me.LeftPanel.TabIndex = 14
        '
        'LeftHeadingUnderline
        '
        Me.LeftHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.LeftHeadingUnderline.Name = "LeftHeadingUnderline"
        Me.LeftHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.LeftHeadingUnderline.TabIndex = 0
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.RightFormBack)
        Me.RightPanel.Controls.Add(Me.RightHeadingUnderline)
        Me.RightPanel.Location = New System.Drawing.Point(10, 486)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(80, 86)
        Me.RightPanel.TabIndex = 15
        '
        'RightFormBack
        '
        Me.RightFormBack.Dock = System.Windows.Forms.DockStyle.None
        Me.RightFormBack.Location = New System.Drawing.Point(10, 40)
        Me.RightFormBack.Name = "RightFormBack"
        Me.RightFormBack.Size = New System.Drawing.Size(60, 30)
        Me.RightFormBack.TabIndex = 0
        '
        'RightHeadingUnderline
        '
        Me.RightHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.RightHeadingUnderline.Name = "RightHeadingUnderline"
        Me.RightHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.RightHeadingUnderline.TabIndex = 1
        '
        'TextFormatFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(464, 654)
        Me.Controls.Add(Me.LeftFormBack)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TextFormatFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        CType(Me.TransparencySpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransparencyPanel.ResumeLayout(False)
        Me.SamplePanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.SampleBlueBorder.ResumeLayout(False)
        Me.PreviewBlueBorder.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.RightFormBack.ResumeLayout(False)
        Me.LeftBlueBorder.ResumeLayout(False)
        Me.LeftFormBack.ResumeLayout(False)
        CType(Me.FontSizeSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FontNameLabel As GALVITRO2.LabelNC
    Friend WithEvents FontSizeLabel As GALVITRO2.LabelNC
    Friend WithEvents FontNameBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FontSizeCaption As GALVITRO2.LabelNC
    Friend WithEvents ColorCaption As GALVITRO2.LabelNC
    Friend WithEvents FontSizeSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ColorButton As GALVITRO2.SplitButton
    Friend WithEvents LeftFormBack As GALVITRO2.PanelFormBack
    Friend WithEvents LeftBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents RightFormBack As GALVITRO2.PanelFormBack
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewCaption As GALVITRO2.LabelNC
    Friend WithEvents SampleCaption As GALVITRO2.LabelNC
    Friend WithEvents PreviewBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents SampleBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents SamplePanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents BoldCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ItalicCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents UnderlineCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents TransparencyCaption As GALVITRO2.LabelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpin As GALVITRO2.SpinBoxNC
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents LeftHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents RightHeadingUnderline As GALVITRO2.HeadingUnderline
End Class
