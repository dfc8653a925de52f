Partial Class HistogramFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrimaryButton As GALVITRO2.ButtonNC
    Friend WithEvents ChartPanel2 As GALVITRO2.PanelNC
    Friend WithEvents OpenButton As GALVITRO2.ButtonNC
    Friend WithEvents ExportButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton2 As GALVITRO2.ButtonNC
    Friend WithEvents PrintButton As GALVITRO2.ButtonNC
    Friend WithEvents CloseButton2 As GALVITRO2.ButtonNC
    Friend WithEvents RefreshButton2 As GALVITRO2.ButtonNC
    Friend WithEvents HistogramWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents HelpTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents ChartContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEleven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SecondMenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemFive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemSix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemSeven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemEight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemNine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemTen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItemEleven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BinComboBox As GALVITRO2.ComboBoxNC
End Class
