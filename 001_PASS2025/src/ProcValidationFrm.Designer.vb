Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ProcValidationFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.LeftBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.SubHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ItemsCheckedList = New System.Windows.Forms.CheckedListBox()
        Me.HeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.NameTextBox = New GALVITRO2.TextBoxNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.OptionRadioButton = New GALVITRO2.RadioButtonNC()
        Me.AlternateRadioButton = New GALVITRO2.RadioButtonNC()
        Me.RightBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SummaryPanel = New GALVITRO2.PanelNC()
        Me.TitleUnderlinePanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.DetailPanel = New GALVITRO2.PanelNC()
        Me.RemarkTextBox = New GALVITRO2.TextBoxNC()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.ValidationProgress = New System.Windows.Forms.ProgressBar()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ExportButton = New GALVITRO2.ButtonOrange()
        Me.ConfirmButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.HintToolTip = New GALVITRO2.ToolTipNC()
        Me.FormBackPanel.SuspendLayout()
        Me.LeftBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SubHeadingPanel.SuspendLayout()
        Me.HeadingPanel.SuspendLayout()
        Me.RightBorderPanel.SuspendLayout()
        Me.SummaryPanel.SuspendLayout()
        Me.TitleUnderlinePanel.SuspendLayout()
        Me.DetailPanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.LeftBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.RightBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(520, 480)
        Me.FormBackPanel.TabIndex = 0
        '
        'LeftBorderPanel
        '
        Me.LeftBorderPanel.Controls.Add(Me.ContentPanel)
        Me.LeftBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.LeftBorderPanel.Name = "LeftBorderPanel"
        Me.LeftBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.LeftBorderPanel.Size = New System.Drawing.Size(500, 290)
        Me.LeftBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.SubHeadingPanel)
        Me.ContentPanel.Controls.Add(Me.HeadingPanel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(498, 288)
        Me.ContentPanel.TabIndex = 0
        '
        'SubHeadingPanel
        '
        Me.SubHeadingPanel.Controls.Add(Me.ItemsCheckedList)
        Me.SubHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubHeadingPanel.LabelText = ""
        Me.SubHeadingPanel.Location = New System.Drawing.Point(10, 90)
        Me.SubHeadingPanel.Name = "SubHeadingPanel"
        Me.SubHeadingPanel.Size = New System.Drawing.Size(478, 188)
        Me.SubHeadingPanel.TabIndex = 0
        '
        'ItemsCheckedList
        '
        Me.ItemsCheckedList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemsCheckedList.IntegralHeight = False
        Me.ItemsCheckedList.Location = New System.Drawing.Point(0, 17)
        Me.ItemsCheckedList.Name = "ItemsCheckedList"
        Me.ItemsCheckedList.Size = New System.Drawing.Size(478, 171)
        Me.ItemsCheckedList.TabIndex = 0
        '
        'HeadingPanel
        '
        Me.HeadingPanel.Controls.Add(Me.NameTextBox)
        Me.HeadingPanel.Controls.Add(Me.BrowseButton)
        Me.HeadingPanel.Controls.Add(Me.OptionRadioButton)
        Me.HeadingPanel.Controls.Add(Me.AlternateRadioButton)
        Me.HeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeadingPanel.LabelText = ""
        Me.HeadingPanel.Location = New System.Drawing.Point(10, 10)
        Me.HeadingPanel.Name = "HeadingPanel"
        Me.HeadingPanel.Size = New System.Drawing.Size(478, 80)
        Me.HeadingPanel.TabIndex = 1
        '
        'NameTextBox
        '
        Me.NameTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameTextBox.Location = New System.Drawing.Point(0, 26)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(380, 20)
        Me.NameTextBox.TabIndex = 0
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.Location = New System.Drawing.Point(386, 24)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(90, 25)
        Me.BrowseButton.TabIndex = 1
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'OptionRadioButton
        '
        Me.OptionRadioButton.Location = New System.Drawing.Point(0, 54)
        Me.OptionRadioButton.Name = "OptionRadioButton"
        Me.OptionRadioButton.Size = New System.Drawing.Size(200, 20)
        Me.OptionRadioButton.TabIndex = 2
        '
        'AlternateRadioButton
        '
        Me.AlternateRadioButton.Location = New System.Drawing.Point(210, 54)
        Me.AlternateRadioButton.Name = "AlternateRadioButton"
        Me.AlternateRadioButton.Size = New System.Drawing.Size(200, 20)
        Me.AlternateRadioButton.TabIndex = 3
        '
        'RightBorderPanel
        '
        Me.RightBorderPanel.Controls.Add(Me.SummaryPanel)
        Me.RightBorderPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RightBorderPanel.Location = New System.Drawing.Point(10, 300)
        Me.RightBorderPanel.Name = "RightBorderPanel"
        Me.RightBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.RightBorderPanel.Size = New System.Drawing.Size(500, 130)
        Me.RightBorderPanel.TabIndex = 1
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Controls.Add(Me.TitleUnderlinePanel)
        Me.SummaryPanel.Controls.Add(Me.StatusPanel)
        Me.SummaryPanel.BackColor = System.Drawing.Color.White
        Me.SummaryPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SummaryPanel.Location = New System.Drawing.Point(1, 1)
        Me.SummaryPanel.Name = "SummaryPanel"
        Me.SummaryPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.SummaryPanel.Size = New System.Drawing.Size(498, 128)
        Me.SummaryPanel.TabIndex = 0
        '
        'TitleUnderlinePanel
        '
        Me.TitleUnderlinePanel.Controls.Add(Me.DetailPanel)
        Me.TitleUnderlinePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleUnderlinePanel.LabelText = ""
        Me.TitleUnderlinePanel.Location = New System.Drawing.Point(10, 10)
        Me.TitleUnderlinePanel.Name = "TitleUnderlinePanel"
        Me.TitleUnderlinePanel.Size = New System.Drawing.Size(478, 86)
        Me.TitleUnderlinePanel.TabIndex = 0
        '
        'DetailPanel
        '
        Me.DetailPanel.Controls.Add(Me.RemarkTextBox)
        Me.DetailPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailPanel.Location = New System.Drawing.Point(0, 17)
        Me.DetailPanel.Name = "DetailPanel"
        Me.DetailPanel.Size = New System.Drawing.Size(478, 69)
        Me.DetailPanel.TabIndex = 0
        '
        'RemarkTextBox
        '
        Me.RemarkTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RemarkTextBox.Location = New System.Drawing.Point(0, 0)
        Me.RemarkTextBox.Multiline = True
        Me.RemarkTextBox.Name = "RemarkTextBox"
        Me.RemarkTextBox.ReadOnly = True
        Me.RemarkTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RemarkTextBox.Size = New System.Drawing.Size(478, 69)
        Me.RemarkTextBox.TabIndex = 0
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.ValidationProgress)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusPanel.Location = New System.Drawing.Point(10, 96)
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.Size = New System.Drawing.Size(478, 22)
        Me.StatusPanel.TabIndex = 1
        '
        'ValidationProgress
        '
        Me.ValidationProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ValidationProgress.Location = New System.Drawing.Point(0, 0)
        Me.ValidationProgress.Name = "ValidationProgress"
        Me.ValidationProgress.Size = New System.Drawing.Size(478, 22)
        Me.ValidationProgress.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.ExportButton)
        Me.FooterPanel.Controls.Add(Me.ConfirmButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Controls.Add(Me.CloseButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 430)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(500, 40)
        Me.FooterPanel.TabIndex = 2
        '
        'ExportButton
        '
        Me.ExportButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportButton.Location = New System.Drawing.Point(0, 10)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(90, 25)
        Me.ExportButton.TabIndex = 0
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.Location = New System.Drawing.Point(218, 10)
        Me.ConfirmButton.Name = "ConfirmButton"
        Me.ConfirmButton.Size = New System.Drawing.Size(90, 25)
        Me.ConfirmButton.TabIndex = 1
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(314, 10)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(410, 10)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 25)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'HintToolTip
        '
        '
        'ProcValidationFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(520, 480)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProcValidationFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FormBackPanel.ResumeLayout(False)
        Me.LeftBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.SubHeadingPanel.ResumeLayout(False)
        Me.SubHeadingPanel.PerformLayout()
        Me.HeadingPanel.ResumeLayout(False)
        Me.HeadingPanel.PerformLayout()
        Me.RightBorderPanel.ResumeLayout(False)
        Me.SummaryPanel.ResumeLayout(False)
        Me.TitleUnderlinePanel.ResumeLayout(False)
        Me.DetailPanel.ResumeLayout(False)
        Me.DetailPanel.PerformLayout()
        Me.StatusPanel.ResumeLayout(False)
        Me.StatusPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents NameTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ItemsCheckedList As CheckedListBox
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents ValidationProgress As ProgressBar
    Friend WithEvents LeftBorderPanel As PanelBlueBorder
    Friend WithEvents ContentPanel As PanelNC
    Friend WithEvents HeadingPanel As PanelHeadingUnderlineTop
    Friend WithEvents OptionRadioButton As RadioButtonNC
    Friend WithEvents RightBorderPanel As PanelBlueBorder
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents SubHeadingPanel As PanelHeadingUnderlineTop
    Friend WithEvents AlternateRadioButton As RadioButtonNC
    Friend WithEvents SummaryPanel As PanelNC
    Friend WithEvents DetailPanel As PanelNC
    Friend WithEvents HintToolTip As ToolTipNC
    Friend WithEvents TitleUnderlinePanel As PanelHeadingUnderlineTop
    Friend WithEvents StatusPanel As PanelNC
    Friend WithEvents ExportButton As ButtonOrange
    Friend WithEvents CloseButton As ButtonNC
    Friend WithEvents RemarkTextBox As TextBoxNC
End Class
