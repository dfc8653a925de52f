Partial Class ShapeFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ncButton234 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton235 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton236 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton237 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton238 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton239 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton240 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton241 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton242 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton243 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton244 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton245 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton246 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton247 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton248 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton249 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton250 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton251 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton252 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton253 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton254 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton255 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton256 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton257 As GALVITRO2.ButtonNC
    Friend WithEvents ncButton258 As GALVITRO2.ButtonNC
    Friend WithEvents pictureBox1 As GALVITRO2.PictureBoxNC
    Friend WithEvents pictureBox2 As GALVITRO2.PictureBoxNC
    Friend WithEvents label1 As GALVITRO2.LabelNC
    Friend WithEvents label2 As GALVITRO2.LabelNC
    Friend WithEvents label3 As GALVITRO2.LabelNC
    Friend WithEvents label4 As GALVITRO2.LabelNC
    Friend WithEvents blueBorderPanel1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents comboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents comboBox3 As GALVITRO2.ComboBoxNC
    Friend WithEvents label5 As GALVITRO2.LabelNC
    Friend WithEvents splitContainer1 As SplitContainer
    Friend WithEvents blueBorderPanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents ncPanel3 As GALVITRO2.PanelNC
    Friend WithEvents blueBorderPanel3 As GALVITRO2.PanelBlueBorder
    Friend WithEvents ncPanel4 As GALVITRO2.PanelNC
    Friend WithEvents headingUnderline1 As GALVITRO2.HeadingUnderline
    Friend WithEvents headingUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents comboBox4 As GALVITRO2.ComboBoxNC
    Friend WithEvents comboBox5 As GALVITRO2.ComboBoxNC
    ''' <summary>
    ''' A single ToolTip instance can carry separate text for many controls, because text is set per
    ''' control on the tooltip. One field is therefore enough for the whole form.
    ''' </summary>
    Friend WithEvents toolTip As ToolTip
    Friend WithEvents contextMenu1 As ContextMenuStrip
    Friend WithEvents menuItem1 As ToolStripMenuItem
    Friend WithEvents menuItem2 As ToolStripMenuItem
    Friend WithEvents menuItem3 As ToolStripMenuItem
    Friend WithEvents menuItem4 As ToolStripMenuItem
    Friend WithEvents menuItem5 As ToolStripMenuItem
    Friend WithEvents menuItem6 As ToolStripMenuItem
    Friend WithEvents menuItem7 As ToolStripMenuItem
    Friend WithEvents menuItem8 As ToolStripMenuItem
    Friend WithEvents menuItem9 As ToolStripMenuItem
    Friend WithEvents menuItem10 As ToolStripMenuItem
    Friend WithEvents menuItem11 As ToolStripMenuItem
    Friend WithEvents menuItem12 As ToolStripMenuItem
    Friend WithEvents textBox1 As GALVITRO2.TextBoxNC
    Friend WithEvents ncPanel5 As GALVITRO2.PanelNC
    Friend WithEvents SizeMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SizeMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplicateCBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FontListCBox As GALVITRO2.ComboBoxNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ShapeTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents cobTextWork As GALVITRO2.ComboBoxNC
    Friend WithEvents cobFont As GALVITRO2.ComboBoxNC
End Class
