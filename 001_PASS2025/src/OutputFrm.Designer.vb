Partial Class OutputFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows Form Designer generated code"

        Private components As System.ComponentModel.IContainer

        Private WithEvents MainMenu As System.Windows.Forms.MenuStrip
        Private WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents NewItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents OpenItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SaveItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents PrintItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents PrintPreviewItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ExitItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents CopyItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents CutItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents PasteItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SelectAllItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FindItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents ReplaceItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents GotoItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FifthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents AboutItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SettingsItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SixthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents ZoomInItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ZoomOutItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents SeventhSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents WrapItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents FontItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ColorItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents LineNumbersItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents StatusBarItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents ToolbarItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents TabsItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents HelpItem As System.Windows.Forms.ToolStripMenuItem
        Private WithEvents EighthSeparator As System.Windows.Forms.ToolStripSeparator
        Private WithEvents DocsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutputContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextItemProperty As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
