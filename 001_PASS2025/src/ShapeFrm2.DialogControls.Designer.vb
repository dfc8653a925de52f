Partial Class ShapeFrm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents ActionButton01 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton02 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton03 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton04 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton05 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton06 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton07 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton08 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton09 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton10 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton11 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton12 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton13 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton14 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton15 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton16 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton17 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton18 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton19 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton20 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton21 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton22 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton23 As GALVITRO2.ButtonNC
    Friend WithEvents ActionButton24 As GALVITRO2.ButtonNC
    Friend WithEvents PictureBox01 As GALVITRO2.PictureBoxNC
    Friend WithEvents PictureBox02 As GALVITRO2.PictureBoxNC
    Friend WithEvents Label01 As GALVITRO2.LabelNC
    Friend WithEvents Label02 As GALVITRO2.LabelNC
    Friend WithEvents Label03 As GALVITRO2.LabelNC
    Friend WithEvents Label04 As GALVITRO2.LabelNC
    Friend WithEvents BorderPanel01 As GALVITRO2.PanelBlueBorder
    Friend WithEvents ComboBox01 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBox02 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label05 As GALVITRO2.LabelNC
    ''' <summary>
    ''' This is the only standard Windows Forms SplitContainer here. Its Panel1 and Panel2
    ''' properties are the only way to reach its two panels.
    ''' </summary>
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents BorderPanel02 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel01 As GALVITRO2.PanelNC
    Friend WithEvents BorderPanel03 As GALVITRO2.PanelBlueBorder
    Friend WithEvents Panel02 As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderline01 As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingUnderline02 As GALVITRO2.HeadingUnderline
    Friend WithEvents ComboBox03 As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBox04 As GALVITRO2.ComboBoxNC
    Friend WithEvents TipProvider As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The twelve menu item fields that follow are WithEvents on their own. A handler bound to the
    ''' strip does not stand in for a handler on an individual item.
    ''' </summary>
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents Panel03 As GALVITRO2.PanelNC
    Friend WithEvents Panel04 As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
End Class
