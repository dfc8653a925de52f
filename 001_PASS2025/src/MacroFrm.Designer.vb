<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MacroFrm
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.ListHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ListBlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ListPanel = New GALVITRO2.PanelNC()
        Me.PageListBox = New GALVITRO2.ListBoxNC()
        Me.ToolbarPanel = New GALVITRO2.PanelNC()
        Me.SaveButton = New GALVITRO2.ButtonNC()
        Me.OpenButton = New GALVITRO2.ButtonNC()
        Me.RunButton = New GALVITRO2.ButtonNC()
        Me.ClearButton = New GALVITRO2.ButtonNC()
        Me.InsertButton = New GALVITRO2.ButtonNC()
        Me.DeleteButton = New GALVITRO2.ButtonNC()
        Me.ExportButton = New GALVITRO2.ButtonNC()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.CountLabel = New GALVITRO2.LabelNC()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.SearchTextBox = New GALVITRO2.TextBoxNC()
        Me.HintLabel = New GALVITRO2.LabelNC()
        Me.TitleUnderlinePanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.NameTextBox = New GALVITRO2.TextBoxNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.HelpButton = New GALVITRO2.ButtonOrange()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.HelpToolTip = New GALVITRO2.ToolTipNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.ListHeadingPanel.SuspendLayout()
        Me.ListBlueBorderPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.ToolbarPanel.SuspendLayout()
        Me.StatusPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.TitleUnderlinePanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Size = New System.Drawing.Size(480, 560)
        Me.FormBackPanel.TabIndex = 0
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(460, 500)
        Me.BlueBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.ListHeadingPanel)
        Me.ContentPanel.Controls.Add(Me.ToolbarPanel)
        Me.ContentPanel.Controls.Add(Me.StatusPanel)
        Me.ContentPanel.Controls.Add(Me.HeaderPanel)
        Me.ContentPanel.Controls.Add(Me.TitleUnderlinePanel)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(458, 498)
        Me.ContentPanel.TabIndex = 0
        '
        'ListHeadingPanel
        '
        Me.ListHeadingPanel.Controls.Add(Me.ListBlueBorderPanel)
        Me.ListHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListHeadingPanel.LabelText = ""
        Me.ListHeadingPanel.Location = New System.Drawing.Point(10, 126)
        Me.ListHeadingPanel.Name = "ListHeadingPanel"
        Me.ListHeadingPanel.Size = New System.Drawing.Size(438, 272)
        Me.ListHeadingPanel.TabIndex = 0
        '
        'ListBlueBorderPanel
        '
        Me.ListBlueBorderPanel.Controls.Add(Me.ListPanel)
        Me.ListBlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBlueBorderPanel.Location = New System.Drawing.Point(0, 17)
        Me.ListBlueBorderPanel.Name = "ListBlueBorderPanel"
        Me.ListBlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ListBlueBorderPanel.Size = New System.Drawing.Size(438, 255)
        Me.ListBlueBorderPanel.TabIndex = 0
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.PageListBox)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListPanel.Location = New System.Drawing.Point(1, 1)
        Me.ListPanel.Name = "ListPanel"
        Me.ListPanel.Size = New System.Drawing.Size(436, 253)
        Me.ListPanel.TabIndex = 0
        '
        'PageListBox
        '
        Me.PageListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageListBox.IntegralHeight = False
        Me.PageListBox.Location = New System.Drawing.Point(0, 0)
        Me.PageListBox.Name = "PageListBox"
        Me.PageListBox.Size = New System.Drawing.Size(436, 253)
        Me.PageListBox.TabIndex = 0
        '
        'ToolbarPanel
        '
        Me.ToolbarPanel.Controls.Add(Me.SaveButton)
        Me.ToolbarPanel.Controls.Add(Me.OpenButton)
        Me.ToolbarPanel.Controls.Add(Me.RunButton)
        Me.ToolbarPanel.Controls.Add(Me.ClearButton)
        Me.ToolbarPanel.Controls.Add(Me.InsertButton)
        Me.ToolbarPanel.Controls.Add(Me.DeleteButton)
        Me.ToolbarPanel.Controls.Add(Me.ExportButton)
        Me.ToolbarPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolbarPanel.Location = New System.Drawing.Point(10, 398)
        Me.ToolbarPanel.Name = "ToolbarPanel"
        Me.ToolbarPanel.Size = New System.Drawing.Size(438, 66)
        Me.ToolbarPanel.TabIndex = 1
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(0, 8)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(100, 25)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'OpenButton
        '
        Me.OpenButton.Location = New System.Drawing.Point(106, 8)
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.Size = New System.Drawing.Size(100, 25)
        Me.OpenButton.TabIndex = 1
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'RunButton
        '
        Me.RunButton.Location = New System.Drawing.Point(212, 8)
        Me.RunButton.Name = "RunButton"
        Me.RunButton.Size = New System.Drawing.Size(100, 25)
        Me.RunButton.TabIndex = 2
        Me.RunButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(318, 8)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(100, 25)
        Me.ClearButton.TabIndex = 3
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'InsertButton
        '
        Me.InsertButton.Location = New System.Drawing.Point(0, 38)
        Me.InsertButton.Name = "InsertButton"
        Me.InsertButton.Size = New System.Drawing.Size(100, 25)
        Me.InsertButton.TabIndex = 4
        Me.InsertButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(106, 38)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(100, 25)
        Me.DeleteButton.TabIndex = 5
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(212, 38)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(100, 25)
        Me.ExportButton.TabIndex = 6
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'StatusPanel
        '
        Me.StatusPanel.Controls.Add(Me.CountLabel)
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusPanel.Location = New System.Drawing.Point(10, 464)
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.Size = New System.Drawing.Size(438, 24)
        Me.StatusPanel.TabIndex = 2
        '
        'CountLabel
        '
        Me.CountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CountLabel.Location = New System.Drawing.Point(0, 4)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(438, 16)
        Me.CountLabel.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.SearchTextBox)
        Me.HeaderPanel.Controls.Add(Me.HintLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 96)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(438, 30)
        Me.HeaderPanel.TabIndex = 3
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Location = New System.Drawing.Point(0, 4)
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.SearchTextBox.Size = New System.Drawing.Size(240, 20)
        Me.SearchTextBox.TabIndex = 0
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.Location = New System.Drawing.Point(246, 6)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(192, 16)
        Me.HintLabel.TabIndex = 1
        '
        'TitleUnderlinePanel
        '
        Me.TitleUnderlinePanel.Controls.Add(Me.TitleLabel)
        Me.TitleUnderlinePanel.Controls.Add(Me.DescriptionLabel)
        Me.TitleUnderlinePanel.Controls.Add(Me.NameTextBox)
        Me.TitleUnderlinePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TitleUnderlinePanel.LabelText = ""
        Me.TitleUnderlinePanel.Location = New System.Drawing.Point(10, 10)
        Me.TitleUnderlinePanel.Name = "TitleUnderlinePanel"
        Me.TitleUnderlinePanel.Size = New System.Drawing.Size(438, 86)
        Me.TitleUnderlinePanel.TabIndex = 4
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.Location = New System.Drawing.Point(0, 22)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(438, 16)
        Me.TitleLabel.TabIndex = 0
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionLabel.Location = New System.Drawing.Point(0, 40)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(438, 16)
        Me.DescriptionLabel.TabIndex = 1
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(0, 60)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(300, 20)
        Me.NameTextBox.TabIndex = 2
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.HelpButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 510)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(460, 40)
        Me.FooterPanel.TabIndex = 1
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.Location = New System.Drawing.Point(0, 10)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(25, 25)
        Me.HelpButton.TabIndex = 0
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(370, 10)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 25)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HelpToolTip
        '
        '
        'MacroFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(480, 560)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MacroFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FormBackPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ListHeadingPanel.ResumeLayout(False)
        Me.ListBlueBorderPanel.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        Me.ToolbarPanel.ResumeLayout(False)
        Me.ToolbarPanel.PerformLayout()
        Me.StatusPanel.ResumeLayout(False)
        Me.StatusPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.TitleUnderlinePanel.ResumeLayout(False)
        Me.TitleUnderlinePanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend Shadows WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents SaveButton As GALVITRO2.ButtonNC
    Friend WithEvents InsertButton As GALVITRO2.ButtonNC
    Friend WithEvents DeleteButton As GALVITRO2.ButtonNC
    Friend WithEvents RunButton As GALVITRO2.ButtonNC
    Friend WithEvents ListBlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents ListHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ClearButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleUnderlinePanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ToolbarPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusPanel As GALVITRO2.PanelNC
    Friend WithEvents PageListBox As GALVITRO2.ListBoxNC
    Friend WithEvents NameTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents CountLabel As GALVITRO2.LabelNC
    Friend WithEvents SearchTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents OpenButton As GALVITRO2.ButtonNC
    Friend WithEvents ExportButton As GALVITRO2.ButtonNC
    Friend WithEvents HelpToolTip As GALVITRO2.ToolTipNC
End Class
