<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineDefaultStyleFrm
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
        Me.components = New System.ComponentModel.Container()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainPanel = New GALVITRO2.PanelFormBack()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.HeadingLabel = New GALVITRO2.LabelNC()
        Me.HeaderPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.FillButton = New GALVITRO2.SplitButton()
        Me.FillLabel = New GALVITRO2.LabelNC()
        Me.ColorDropDown = New GALVITRO2.DropDownButton()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.ArrowLabel = New GALVITRO2.LabelNC()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.TransparencyPanel = New GALVITRO2.PanelBlueBorder()
        Me.StartArrowBox = New GALVITRO2.PictureBoxNC()
        Me.EndArrowPanel = New GALVITRO2.PanelBlueBorder()
        Me.PreviewPictureBox = New GALVITRO2.PictureBoxNC()
        Me.StyleDropDown = New GALVITRO2.DropDownButton()
        Me.EndArrowButton = New GALVITRO2.DropDownButton()
        Me.BeginArrowButton = New GALVITRO2.DropDownButton()
        Me.StrokeWidthLabel = New GALVITRO2.LabelNC()
        Me.ColorLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpinBox = New GALVITRO2.SpinBoxNC()
        Me.ArrowPanel = New GALVITRO2.PanelNC()
        Me.StartLabel = New GALVITRO2.LabelNC()
        Me.StartOffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.StartOffsetLabel = New GALVITRO2.LabelNC()
        Me.EndOffsetSpinBox = New GALVITRO2.SpinBoxNC()
        Me.TopHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.MiddleHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.BottomHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.FooterLabel = New GALVITRO2.LabelNC()
        Me.MainPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.TransparencyPanel.SuspendLayout()
        Me.EndArrowPanel.SuspendLayout()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ArrowPanel.SuspendLayout()
        CType(Me.StartOffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndOffsetSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopHeadingPanel.SuspendLayout()
        Me.MiddleHeadingPanel.SuspendLayout()
        Me.BottomHeadingPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.BottomHeadingPanel)
        Me.MainPanel.Controls.Add(Me.BorderPanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.MainPanel.Size = New System.Drawing.Size(344, 774)
        Me.MainPanel.TabIndex = 0
        '
        'BottomHeadingPanel
        '
        Me.BottomHeadingPanel.Controls.Add(Me.OkButton)
        Me.BottomHeadingPanel.Controls.Add(Me.CancelButton)
        Me.BottomHeadingPanel.Controls.Add(Me.ResetButton)
        Me.BottomHeadingPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomHeadingPanel.Name = "BottomHeadingPanel"
        Me.BottomHeadingPanel.Size = New System.Drawing.Size(324, 44)
        Me.BottomHeadingPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(42, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(138, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Location = New System.Drawing.Point(234, 9)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 2
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(344, 774)
        Me.BorderPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.WidthSpinBox)
        Me.ContentPanel.Controls.Add(Me.TitleLabel)
        Me.ContentPanel.Controls.Add(Me.SubtitleLabel)
        Me.ContentPanel.Controls.Add(Me.HeadingLabel)
        Me.ContentPanel.Controls.Add(Me.HeaderPanel)
        Me.ContentPanel.Controls.Add(Me.FillButton)
        Me.ContentPanel.Controls.Add(Me.FillLabel)
        Me.ContentPanel.Controls.Add(Me.ColorDropDown)
        Me.ContentPanel.Controls.Add(Me.TransparencyPanel)
        Me.ContentPanel.Controls.Add(Me.PreviewPictureBox)
        Me.ContentPanel.Controls.Add(Me.StyleDropDown)
        Me.ContentPanel.Controls.Add(Me.StrokeWidthLabel)
        Me.ContentPanel.Controls.Add(Me.ColorLabel)
        Me.ContentPanel.Controls.Add(Me.ArrowPanel)
        Me.ContentPanel.Controls.Add(Me.StartLabel)
        Me.ContentPanel.Controls.Add(Me.StartOffsetSpinBox)
        Me.ContentPanel.Controls.Add(Me.StartOffsetLabel)
        Me.ContentPanel.Controls.Add(Me.EndOffsetSpinBox)
        Me.ContentPanel.Controls.Add(Me.TopHeadingPanel)
        Me.ContentPanel.Controls.Add(Me.MiddleHeadingPanel)
        Me.ContentPanel.Controls.Add(Me.LeftPanel)
        Me.ContentPanel.Controls.Add(Me.RightPanel)
        Me.ContentPanel.Controls.Add(Me.FooterLabel)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(344, 774)
        Me.ContentPanel.TabIndex = 0
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(10, 10)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 38)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 1
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 64)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SubtitleLabel.TabIndex = 2
        '
        'HeadingLabel
        '
        Me.HeadingLabel.Location = New System.Drawing.Point(10, 90)
        Me.HeadingLabel.Name = "HeadingLabel"
        Me.HeadingLabel.Size = New System.Drawing.Size(110, 20)
        Me.HeadingLabel.TabIndex = 3
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.None
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 116)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 4
        '
        'FillButton
        '
        Me.FillButton.AnimationSpeed = 0
        Me.FillButton.Location = New System.Drawing.Point(126, 152)
        Me.FillButton.Name = "FillButton"
        Me.FillButton.Size = New System.Drawing.Size(90, 26)
        Me.FillButton.TabIndex = 5
        Me.FillButton.UseVisualStyleBackColor = True
        '
        'FillLabel
        '
        Me.FillLabel.Location = New System.Drawing.Point(10, 152)
        Me.FillLabel.Name = "FillLabel"
        Me.FillLabel.Size = New System.Drawing.Size(110, 20)
        Me.FillLabel.TabIndex = 6
        '
        'ColorDropDown
        '
        Me.ColorDropDown.AnimationSpeed = 0
        Me.ColorDropDown.ButtonCount = 36
        Me.ColorDropDown.ButtonHeight = 30
        Me.ColorDropDown.ButtonWidth = 30
        Me.ColorDropDown.ColumnCount = 9
        Me.ColorDropDown.CustomButtonShow = True
        Me.ColorDropDown.Location = New System.Drawing.Point(222, 152)
        Me.ColorDropDown.Name = "ColorDropDown"
        Me.ColorDropDown.Size = New System.Drawing.Size(90, 26)
        Me.ColorDropDown.TabIndex = 7
        Me.ColorDropDown.UseVisualStyleBackColor = True
        '
        'TransparencyPanel
        '
        Me.TransparencyPanel.Controls.Add(Me.TransparencyLabel)
        Me.TransparencyPanel.Controls.Add(Me.TransparencySpinBox)
        Me.TransparencyPanel.Location = New System.Drawing.Point(10, 184)
        Me.TransparencyPanel.Name = "TransparencyPanel"
        Me.TransparencyPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TransparencyPanel.Size = New System.Drawing.Size(206, 42)
        Me.TransparencyPanel.TabIndex = 8
        '
        'TransparencyLabel
        '
        Me.TransparencyLabel.Location = New System.Drawing.Point(10, 10)
        Me.TransparencyLabel.Name = "TransparencyLabel"
        Me.TransparencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.TransparencyLabel.TabIndex = 0
        '
        'TransparencySpinBox
        '
        Me.TransparencySpinBox.Location = New System.Drawing.Point(126, 10)
        Me.TransparencySpinBox.Name = "TransparencySpinBox"
        Me.TransparencySpinBox.Size = New System.Drawing.Size(70, 22)
        Me.TransparencySpinBox.TabIndex = 1
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.Location = New System.Drawing.Point(10, 232)
        Me.PreviewPictureBox.Name = "PreviewPictureBox"
        Me.PreviewPictureBox.Size = New System.Drawing.Size(60, 40)
        Me.PreviewPictureBox.TabIndex = 9
        '
        'StyleDropDown
        '
        Me.StyleDropDown.AnimationSpeed = 0
        Me.StyleDropDown.Location = New System.Drawing.Point(76, 232)
        Me.StyleDropDown.Name = "StyleDropDown"
        Me.StyleDropDown.Size = New System.Drawing.Size(90, 26)
        Me.StyleDropDown.TabIndex = 10
        Me.StyleDropDown.UseVisualStyleBackColor = True
        '
        'StrokeWidthLabel
        '
        Me.StrokeWidthLabel.Location = New System.Drawing.Point(10, 278)
        Me.StrokeWidthLabel.Name = "StrokeWidthLabel"
        Me.StrokeWidthLabel.Size = New System.Drawing.Size(110, 20)
        Me.StrokeWidthLabel.TabIndex = 11
        '
        'ColorLabel
        '
        Me.ColorLabel.Location = New System.Drawing.Point(10, 304)
        Me.ColorLabel.Name = "ColorLabel"
        Me.ColorLabel.Size = New System.Drawing.Size(110, 20)
        Me.ColorLabel.TabIndex = 12
        '
        'ArrowPanel
        '
        Me.ArrowPanel.Controls.Add(Me.ArrowLabel)
        Me.ArrowPanel.Controls.Add(Me.StartArrowBox)
        Me.ArrowPanel.Controls.Add(Me.EndArrowPanel)
        Me.ArrowPanel.Controls.Add(Me.BeginArrowButton)
        Me.ArrowPanel.Location = New System.Drawing.Point(10, 330)
        Me.ArrowPanel.Name = "ArrowPanel"
        Me.ArrowPanel.Size = New System.Drawing.Size(196, 144)
        Me.ArrowPanel.TabIndex = 13
        '
        'ArrowLabel
        '
        Me.ArrowLabel.Location = New System.Drawing.Point(10, 10)
        Me.ArrowLabel.Name = "ArrowLabel"
        Me.ArrowLabel.Size = New System.Drawing.Size(110, 20)
        Me.ArrowLabel.TabIndex = 0
        '
        'StartArrowBox
        '
        Me.StartArrowBox.Location = New System.Drawing.Point(126, 10)
        Me.StartArrowBox.Name = "StartArrowBox"
        Me.StartArrowBox.Size = New System.Drawing.Size(60, 40)
        Me.StartArrowBox.TabIndex = 1
        '
        'EndArrowPanel
        '
        Me.EndArrowPanel.Controls.Add(Me.EndArrowButton)
        Me.EndArrowPanel.Location = New System.Drawing.Point(10, 56)
        Me.EndArrowPanel.Name = "EndArrowPanel"
        Me.EndArrowPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.EndArrowPanel.Size = New System.Drawing.Size(110, 46)
        Me.EndArrowPanel.TabIndex = 2
        '
        'EndArrowButton
        '
        Me.EndArrowButton.AnimationSpeed = 0
        Me.EndArrowButton.Location = New System.Drawing.Point(10, 10)
        Me.EndArrowButton.Name = "EndArrowButton"
        Me.EndArrowButton.Size = New System.Drawing.Size(90, 26)
        Me.EndArrowButton.TabIndex = 0
        Me.EndArrowButton.UseVisualStyleBackColor = True
        '
        'BeginArrowButton
        '
        Me.BeginArrowButton.AnimationSpeed = 0
        Me.BeginArrowButton.Location = New System.Drawing.Point(10, 108)
        Me.BeginArrowButton.Name = "BeginArrowButton"
        Me.BeginArrowButton.Size = New System.Drawing.Size(90, 26)
        Me.BeginArrowButton.TabIndex = 3
        Me.BeginArrowButton.UseVisualStyleBackColor = True
        '
        'StartLabel
        '
        Me.StartLabel.Location = New System.Drawing.Point(10, 480)
        Me.StartLabel.Name = "StartLabel"
        Me.StartLabel.Size = New System.Drawing.Size(110, 20)
        Me.StartLabel.TabIndex = 14
        '
        'StartOffsetSpinBox
        '
        Me.StartOffsetSpinBox.Location = New System.Drawing.Point(126, 506)
        Me.StartOffsetSpinBox.Name = "StartOffsetSpinBox"
        Me.StartOffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.StartOffsetSpinBox.TabIndex = 15
        '
        'StartOffsetLabel
        '
        Me.StartOffsetLabel.Location = New System.Drawing.Point(10, 506)
        Me.StartOffsetLabel.Name = "StartOffsetLabel"
        Me.StartOffsetLabel.Size = New System.Drawing.Size(110, 20)
        Me.StartOffsetLabel.TabIndex = 16
        '
        'EndOffsetSpinBox
        '
        Me.EndOffsetSpinBox.Location = New System.Drawing.Point(202, 506)
        Me.EndOffsetSpinBox.Name = "EndOffsetSpinBox"
        Me.EndOffsetSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.EndOffsetSpinBox.TabIndex = 17
        '
        'TopHeadingPanel
        '
        Me.TopHeadingPanel.Location = New System.Drawing.Point(10, 534)
        Me.TopHeadingPanel.Name = "TopHeadingPanel"
        Me.TopHeadingPanel.Size = New System.Drawing.Size(60, 30)
        Me.TopHeadingPanel.TabIndex = 18
        '
        'MiddleHeadingPanel
        '
        Me.MiddleHeadingPanel.Location = New System.Drawing.Point(10, 570)
        Me.MiddleHeadingPanel.Name = "MiddleHeadingPanel"
        Me.MiddleHeadingPanel.Size = New System.Drawing.Size(60, 30)
        Me.MiddleHeadingPanel.TabIndex = 19
        '
        'LeftPanel
        '
        Me.LeftPanel.Location = New System.Drawing.Point(10, 606)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(60, 30)
        Me.LeftPanel.TabIndex = 20
        '
        'RightPanel
        '
        Me.RightPanel.Location = New System.Drawing.Point(10, 642)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(60, 30)
        Me.RightPanel.TabIndex = 21
        '
        'FooterLabel
        '
        Me.FooterLabel.Location = New System.Drawing.Point(10, 678)
        Me.FooterLabel.Name = "FooterLabel"
        Me.FooterLabel.Size = New System.Drawing.Size(110, 20)
        Me.FooterLabel.TabIndex = 22
        '
        'LineDefaultStyleFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(344, 774)
        Me.Controls.Add(Me.MainPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LineDefaultStyleFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.BottomHeadingPanel.ResumeLayout(False)
        Me.MiddleHeadingPanel.ResumeLayout(False)
        Me.TopHeadingPanel.ResumeLayout(False)
        CType(Me.EndOffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartOffsetSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ArrowPanel.ResumeLayout(False)
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EndArrowPanel.ResumeLayout(False)
        Me.TransparencyPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BorderPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MainPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents HeaderPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FillButton As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorDropDown As GALVITRO2.DropDownButton
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents ArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents StartArrowBox As GALVITRO2.PictureBoxNC
    Friend WithEvents EndArrowPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents StyleDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowButton As GALVITRO2.DropDownButton
    Friend WithEvents BeginArrowButton As GALVITRO2.DropDownButton
    Friend WithEvents StrokeWidthLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ArrowPanel As GALVITRO2.PanelNC
    Friend WithEvents StartLabel As GALVITRO2.LabelNC
    Friend WithEvents StartOffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents StartOffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents EndOffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TopHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents MiddleHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents BottomHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
End Class
