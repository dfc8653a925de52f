<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SpreadsheetFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstButton As GALVITRO2.ButtonNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SpreadControl As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ActiveSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents SecondButton As GALVITRO2.ButtonNC
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextCopyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPasteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextClearItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextInsertItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextDeleteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextFormatItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSortItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FooterBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ToolbarPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusPanel As GALVITRO2.PanelNC
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewFileItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents File_Menu_PrintView As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents File_Menu_Print As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_About As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_License As System.Windows.Forms.ToolStripSeparator
    Private WithEvents Menu_Help_Documentation As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Support As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Webpage As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_TermsOfUse As System.Windows.Forms.ToolStripSeparator
    Private WithEvents Menu_Help_Done As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Support_Request As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Support_Subscribe As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Reference As System.Windows.Forms.ToolStripSeparator
    Private WithEvents Menu_Help_Support_Issues As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Support_Bugs As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Support_DevInfo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Support_Bulletins As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Menu_Help_Topics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents OrangeButton As GALVITRO2.ButtonOrange
    Friend WithEvents ToolTip As GALVITRO2.ToolTipNC

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FirstButton = New GALVITRO2.ButtonNC()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SpreadControl = New FarPoint.Win.Spread.FpSpread()
        Me.ActiveSheet = New FarPoint.Win.Spread.SheetView()
        Me.SecondButton = New GALVITRO2.ButtonNC()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextCopyItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextPasteItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextClearItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextInsertItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextDeleteItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextFormatItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSortItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FooterBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ToolbarPanel = New GALVITRO2.PanelNC()
        Me.StatusPanel = New GALVITRO2.PanelNC()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.NewFileItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File_Menu_PrintView = New System.Windows.Forms.ToolStripMenuItem()
        Me.File_Menu_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_License = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Documentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Webpage = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_TermsOfUse = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Done = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support_Request = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support_Subscribe = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Reference = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Help_Support_Issues = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support_Bugs = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support_DevInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Support_Bulletins = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help_Topics = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FindMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonsPanel = New GALVITRO2.PanelNC()
        Me.OrangeButton = New GALVITRO2.ButtonOrange()
        Me.ToolTip = New GALVITRO2.ToolTipNC()
        Me.FormBackPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        CType(Me.SpreadControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActiveSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.FooterBorderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.ButtonsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.FooterBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.HeaderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.FormBackPanel.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.ToolbarPanel)
        Me.HeaderPanel.Controls.Add(Me.ButtonsPanel)
        Me.HeaderPanel.Controls.Add(Me.SecondButton)
        Me.HeaderPanel.Controls.Add(Me.FirstButton)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(790, 36)
        Me.HeaderPanel.TabIndex = 0
        '
        'FirstButton
        '
        Me.FirstButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(110, 36)
        Me.FirstButton.TabIndex = 0
        Me.FirstButton.UseVisualStyleBackColor = False
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.SpreadControl)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.TabIndex = 1
        '
        'SpreadControl
        '
        Me.SpreadControl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SpreadControl.ContextMenuStrip = Me.GridContextMenu
        Me.SpreadControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadControl.Name = "SpreadControl"
        Me.SpreadControl.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ActiveSheet})
        Me.SpreadControl.TabIndex = 0
        '
        'ActiveSheet
        '
        Me.ActiveSheet.Reset()
        '
        'SecondButton
        '
        Me.SecondButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(110, 36)
        Me.SecondButton.TabIndex = 1
        Me.SecondButton.UseVisualStyleBackColor = False
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextCopyItem, Me.ContextPasteItem, Me.ContextSeparatorOne, Me.ContextClearItem, Me.ContextInsertItem, Me.ContextDeleteItem, Me.ContextSeparatorTwo, Me.ContextFormatItem, Me.ContextSortItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(150, 170)
        '
        'ContextCopyItem
        '
        Me.ContextCopyItem.Name = "ContextCopyItem"
        '
        'ContextPasteItem
        '
        Me.ContextPasteItem.Name = "ContextPasteItem"
        '
        'ContextSeparatorOne
        '
        Me.ContextSeparatorOne.Name = "ContextSeparatorOne"
        '
        'ContextClearItem
        '
        Me.ContextClearItem.Name = "ContextClearItem"
        '
        'ContextInsertItem
        '
        Me.ContextInsertItem.Name = "ContextInsertItem"
        '
        'ContextDeleteItem
        '
        Me.ContextDeleteItem.Name = "ContextDeleteItem"
        '
        'ContextSeparatorTwo
        '
        Me.ContextSeparatorTwo.Name = "ContextSeparatorTwo"
        '
        'ContextFormatItem
        '
        Me.ContextFormatItem.Name = "ContextFormatItem"
        '
        'ContextSortItem
        '
        Me.ContextSortItem.Name = "ContextSortItem"
        '
        'FooterBorderPanel
        '
        Me.FooterBorderPanel.Controls.Add(Me.FooterPanel)
        Me.FooterBorderPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterBorderPanel.Name = "FooterBorderPanel"
        Me.FooterBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.FooterBorderPanel.Size = New System.Drawing.Size(790, 26)
        Me.FooterBorderPanel.TabIndex = 2
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.StatusPanel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.TabIndex = 0
        '
        'ToolbarPanel
        '
        Me.ToolbarPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolbarPanel.Name = "ToolbarPanel"
        Me.ToolbarPanel.TabIndex = 3
        '
        'StatusPanel
        '
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusPanel.Name = "StatusPanel"
        Me.StatusPanel.TabIndex = 0
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.Menu_Help})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 0
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewFileItem, Me.FileSeparatorOne, Me.File_Menu_PrintView, Me.File_Menu_Print, Me.SortSeparator, Me.SortMenuItem, Me.FindSeparator, Me.FindMenuItem})
        Me.FileMenuItem.Name = "FileMenuItem"
        '
        'FileSeparatorOne
        '
        Me.FileSeparatorOne.Name = "FileSeparatorOne"
        '
        'NewFileItem
        '
        Me.NewFileItem.Name = "NewFileItem"
        '
        'File_Menu_PrintView
        '
        Me.File_Menu_PrintView.Name = "File_Menu_PrintView"
        '
        'File_Menu_Print
        '
        Me.File_Menu_Print.Name = "File_Menu_Print"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_Topics, Me.Menu_Help_Documentation, Me.Menu_Help_License, Me.Menu_Help_Support, Me.Menu_Help_Webpage, Me.Menu_Help_TermsOfUse, Me.Menu_Help_About, Me.Menu_Help_Done})
        Me.Menu_Help.Name = "Menu_Help"
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Name = "Menu_Help_About"
        '
        'Menu_Help_License
        '
        Me.Menu_Help_License.Name = "Menu_Help_License"
        '
        'Menu_Help_Documentation
        '
        Me.Menu_Help_Documentation.Name = "Menu_Help_Documentation"
        '
        'Menu_Help_Support
        '
        Me.Menu_Help_Support.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Help_Support_Request, Me.Menu_Help_Support_Subscribe, Me.Menu_Help_Reference, Me.Menu_Help_Support_Issues, Me.Menu_Help_Support_Bugs, Me.Menu_Help_Support_DevInfo, Me.Menu_Help_Support_Bulletins})
        Me.Menu_Help_Support.Name = "Menu_Help_Support"
        '
        'Menu_Help_Webpage
        '
        Me.Menu_Help_Webpage.Name = "Menu_Help_Webpage"
        '
        'Menu_Help_TermsOfUse
        '
        Me.Menu_Help_TermsOfUse.Name = "Menu_Help_TermsOfUse"
        '
        'Menu_Help_Done
        '
        Me.Menu_Help_Done.Name = "Menu_Help_Done"
        '
        'Menu_Help_Support_Request
        '
        Me.Menu_Help_Support_Request.Name = "Menu_Help_Support_Request"
        '
        'Menu_Help_Support_Subscribe
        '
        Me.Menu_Help_Support_Subscribe.Name = "Menu_Help_Support_Subscribe"
        '
        'Menu_Help_Reference
        '
        Me.Menu_Help_Reference.Name = "Menu_Help_Reference"
        '
        'Menu_Help_Support_Issues
        '
        Me.Menu_Help_Support_Issues.Name = "Menu_Help_Support_Issues"
        '
        'Menu_Help_Support_Bugs
        '
        Me.Menu_Help_Support_Bugs.Name = "Menu_Help_Support_Bugs"
        '
        'Menu_Help_Support_DevInfo
        '
        Me.Menu_Help_Support_DevInfo.Name = "Menu_Help_Support_DevInfo"
        '
        'Menu_Help_Support_Bulletins
        '
        Me.Menu_Help_Support_Bulletins.Name = "Menu_Help_Support_Bulletins"
        '
        'Menu_Help_Topics
        '
        Me.Menu_Help_Topics.Name = "Menu_Help_Topics"
        '
        'SortMenuItem
        '
        Me.SortMenuItem.Name = "SortMenuItem"
        '
        'SortSeparator
        '
        Me.SortSeparator.Name = "SortSeparator"
        '
        'FindMenuItem
        '
        Me.FindMenuItem.Name = "FindMenuItem"
        '
        'FindSeparator
        '
        Me.FindSeparator.Name = "FindSeparator"
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.Add(Me.OrangeButton)
        Me.ButtonsPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonsPanel.Name = "ButtonsPanel"
        Me.ButtonsPanel.Size = New System.Drawing.Size(120, 36)
        Me.ButtonsPanel.TabIndex = 2
        '
        'OrangeButton
        '
        Me.OrangeButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OrangeButton.Name = "OrangeButton"
        Me.OrangeButton.TabIndex = 0
        Me.OrangeButton.UseVisualStyleBackColor = False
        '
        'SpreadsheetFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.FormBackPanel)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "SpreadsheetFrm"
        Me.FormBackPanel.ResumeLayout(False)
        Me.FormBackPanel.PerformLayout()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.BlueBorderPanel.PerformLayout()
        CType(Me.SpreadControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActiveSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.FooterBorderPanel.ResumeLayout(False)
        Me.FooterBorderPanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ButtonsPanel.ResumeLayout(False)
        Me.ButtonsPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
