<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PrintingFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents mnuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuPDF As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents PrintButton As GALVITRO2.ButtonOrange
    Friend WithEvents PrintPreviewButton As GALVITRO2.ButtonOrange
    Friend WithEvents SaveButton As GALVITRO2.ButtonOrange
    Friend WithEvents ToolTipHelper As System.Windows.Forms.ToolTip
    Public WithEvents textControl1 As TXTextControl.TextControl
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusPanel As GALVITRO2.PanelNC
    Friend WithEvents ExportMenuItem As ToolStripMenuItem

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mnuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.PrintButton = New GALVITRO2.ButtonOrange()
        Me.PrintPreviewButton = New GALVITRO2.ButtonOrange()
        Me.SaveButton = New GALVITRO2.ButtonOrange()
        Me.ToolTipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.textControl1 = New TXTextControl.TextControl()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStrip.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuStrip
        '
        Me.mnuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.mnuStrip.Location = New System.Drawing.Point(0, 0)
        Me.mnuStrip.Name = "mnuStrip"
        Me.mnuStrip.Size = New System.Drawing.Size(900, 24)
        Me.mnuStrip.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPDF, Me.ExportMenuItem, Me.mnuSeparator9, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        '
        'mnuPDF
        '
        Me.mnuPDF.Name = "mnuPDF"
        '
        'mnuSeparator9
        '
        Me.mnuSeparator9.Name = "mnuSeparator9"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.textControl1)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.TabIndex = 2
        '
        'PrintButton
        '
        Me.PrintButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(90, 30)
        Me.PrintButton.TabIndex = 0
        Me.PrintButton.UseVisualStyleBackColor = False
        '
        'PrintPreviewButton
        '
        Me.PrintPreviewButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.PrintPreviewButton.Name = "PrintPreviewButton"
        Me.PrintPreviewButton.Size = New System.Drawing.Size(90, 30)
        Me.PrintPreviewButton.TabIndex = 1
        Me.PrintPreviewButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 30)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'textControl1
        '
        Me.textControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textControl1.Name = "textControl1"
        Me.textControl1.TabIndex = 0
        '
        'LeftPanel
        '
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(10, 600)
        Me.LeftPanel.TabIndex = 3
        '
        'RightPanel
        '
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(10, 600)
        Me.RightPanel.TabIndex = 4
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.SaveButton)
        Me.TopPanel.Controls.Add(Me.PrintPreviewButton)
        Me.TopPanel.Controls.Add(Me.PrintButton)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.TopPanel.Size = New System.Drawing.Size(900, 40)
        Me.TopPanel.TabIndex = 1
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.StatusPanel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(900, 24)
        Me.BottomPanel.TabIndex = 5
        '
        'StatusPanel
        '
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.TabIndex = 0
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        '
        'PrintingFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 700)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.RightPanel)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.TopPanel)
        Me.Controls.Add(Me.mnuStrip)
        Me.MainMenuStrip = Me.mnuStrip
        Me.Name = "PrintingFrm"
        Me.mnuStrip.ResumeLayout(False)
        Me.mnuStrip.PerformLayout()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.TopPanel.ResumeLayout(False)
        Me.TopPanel.PerformLayout()
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
