<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FavoritesFrm
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.ListPanel = New GALVITRO2.PanelNC()
        Me.FavoritesList = New System.Windows.Forms.ListBox()
        Me.SummaryPanel = New GALVITRO2.PanelNC()
        Me.DetailList = New System.Windows.Forms.ListBox()
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.PrimaryButton = New System.Windows.Forms.Button()
        Me.SecondaryButton = New System.Windows.Forms.Button()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.MoveUpButton = New System.Windows.Forms.Button()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.BackPanel.SuspendLayout()
        Me.ContentBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        Me.SummaryPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackPanel
        '
        Me.BackPanel.Controls.Add(Me.ContentBorderPanel)
        Me.BackPanel.Controls.Add(Me.BorderPanel)
        Me.BackPanel.Controls.Add(Me.FooterPanel)
        Me.BackPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackPanel.Name = "BackPanel"
        Me.BackPanel.Size = New System.Drawing.Size(520, 440)
        Me.BackPanel.TabIndex = 0
        '
        'ContentBorderPanel
        '
        Me.ContentBorderPanel.Controls.Add(Me.ContentPanel)
        Me.ContentBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentBorderPanel.Location = New System.Drawing.Point(10, 42)
        Me.ContentBorderPanel.Name = "ContentBorderPanel"
        Me.ContentBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ContentBorderPanel.Size = New System.Drawing.Size(500, 316)
        Me.ContentBorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.MainSplitter)
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(498, 314)
        Me.ContentPanel.TabIndex = 0
        '
        'MainSplitter
        '
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.Location = New System.Drawing.Point(10, 10)
        Me.MainSplitter.Name = "MainSplitter"
        Me.MainSplitter.Panel1.Controls.Add(Me.ListPanel)
        Me.MainSplitter.Panel2.Controls.Add(Me.SummaryPanel)
        Me.MainSplitter.Size = New System.Drawing.Size(478, 294)
        Me.MainSplitter.SplitterDistance = 250
        Me.MainSplitter.SplitterWidth = 5
        Me.MainSplitter.TabIndex = 0
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.FavoritesList)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListPanel.Location = New System.Drawing.Point(0, 0)
        Me.ListPanel.Name = "ListPanel"
        Me.ListPanel.Size = New System.Drawing.Size(250, 294)
        Me.ListPanel.TabIndex = 0
        '
        'FavoritesList
        '
        Me.FavoritesList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FavoritesList.IntegralHeight = False
        Me.FavoritesList.Location = New System.Drawing.Point(0, 0)
        Me.FavoritesList.Name = "FavoritesList"
        Me.FavoritesList.Size = New System.Drawing.Size(250, 294)
        Me.FavoritesList.TabIndex = 0
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Controls.Add(Me.DetailList)
        Me.SummaryPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SummaryPanel.Location = New System.Drawing.Point(0, 0)
        Me.SummaryPanel.Name = "SummaryPanel"
        Me.SummaryPanel.Size = New System.Drawing.Size(223, 294)
        Me.SummaryPanel.TabIndex = 0
        '
        'DetailList
        '
        Me.DetailList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailList.IntegralHeight = False
        Me.DetailList.Location = New System.Drawing.Point(0, 0)
        Me.DetailList.Name = "DetailList"
        Me.DetailList.Size = New System.Drawing.Size(223, 294)
        Me.DetailList.TabIndex = 0
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.HeaderPanel)
        Me.BorderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BorderPanel.Location = New System.Drawing.Point(10, 10)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(500, 32)
        Me.BorderPanel.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(1, 1)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(498, 30)
        Me.HeaderPanel.TabIndex = 0
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleLabel.Location = New System.Drawing.Point(8, 7)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(460, 16)
        Me.TitleLabel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.ButtonPanel)
        Me.FooterPanel.Controls.Add(Me.StatusLabel)
        Me.FooterPanel.Controls.Add(Me.CloseButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(10, 358)
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(500, 72)
        Me.FooterPanel.TabIndex = 2
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.PrimaryButton)
        Me.ButtonPanel.Controls.Add(Me.SecondaryButton)
        Me.ButtonPanel.Controls.Add(Me.RemoveButton)
        Me.ButtonPanel.Controls.Add(Me.ClearButton)
        Me.ButtonPanel.Controls.Add(Me.MoveUpButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(500, 34)
        Me.ButtonPanel.TabIndex = 0
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Location = New System.Drawing.Point(0, 6)
        Me.PrimaryButton.Name = "PrimaryButton"
        Me.PrimaryButton.Size = New System.Drawing.Size(94, 25)
        Me.PrimaryButton.TabIndex = 0
        Me.PrimaryButton.UseVisualStyleBackColor = True
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Location = New System.Drawing.Point(100, 6)
        Me.SecondaryButton.Name = "SecondaryButton"
        Me.SecondaryButton.Size = New System.Drawing.Size(94, 25)
        Me.SecondaryButton.TabIndex = 1
        Me.SecondaryButton.UseVisualStyleBackColor = True
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(200, 6)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(94, 25)
        Me.RemoveButton.TabIndex = 2
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(300, 6)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(94, 25)
        Me.ClearButton.TabIndex = 3
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'MoveUpButton
        '
        Me.MoveUpButton.Location = New System.Drawing.Point(400, 6)
        Me.MoveUpButton.Name = "MoveUpButton"
        Me.MoveUpButton.Size = New System.Drawing.Size(94, 25)
        Me.MoveUpButton.TabIndex = 4
        Me.MoveUpButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.Location = New System.Drawing.Point(0, 46)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(300, 16)
        Me.StatusLabel.TabIndex = 1
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(410, 42)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 25)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'FavoritesFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(520, 440)
        Me.Controls.Add(Me.BackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FavoritesFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.BackPanel.ResumeLayout(False)
        Me.ContentBorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        Me.SummaryPanel.ResumeLayout(False)
        Me.SummaryPanel.PerformLayout()
        Me.BorderPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonPanel.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents FavoritesList As System.Windows.Forms.ListBox
    Friend WithEvents PrimaryButton As System.Windows.Forms.Button
    Friend WithEvents SecondaryButton As System.Windows.Forms.Button
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents MoveUpButton As System.Windows.Forms.Button
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents DetailList As System.Windows.Forms.ListBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ContentBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents SummaryPanel As GALVITRO2.PanelNC
End Class
