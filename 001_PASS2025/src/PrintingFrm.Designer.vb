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
End Class
