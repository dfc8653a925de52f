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
End Class
