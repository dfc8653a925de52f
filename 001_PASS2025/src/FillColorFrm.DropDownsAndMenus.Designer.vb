Partial Class FillColorFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FillColorDropDown As GALVITRO2.DropDownButton
    Friend WithEvents ConfirmButton2 As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton2 As GALVITRO2.ButtonNC
    Friend WithEvents BorderColorDropDown As GALVITRO2.DropDownButton
    Friend WithEvents FillColorLabel As GALVITRO2.LabelNC
    Friend WithEvents FillColorPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents BorderColorPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents BorderColorLabel As GALVITRO2.LabelNC
    Friend WithEvents MoreColorsButton As GALVITRO2.ButtonNC
    Friend WithEvents SelectionPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BackgroundPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ColorGridPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents GradientSplitButton As GALVITRO2.SplitButton
    Friend WithEvents TitleLabel2 As GALVITRO2.LabelNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents SolidFillMenuItem As ToolStripMenuItem
    Friend WithEvents PatternFillMenuItem As ToolStripMenuItem
    Friend WithEvents GradientFillMenuItem As ToolStripMenuItem
    Friend WithEvents TextureFillMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents FillContextMenu As ContextMenuStrip
    Friend WithEvents ZoomInMenuItem As ToolStripMenuItem
    Friend WithEvents ZoomOutMenuItem As ToolStripMenuItem
    Friend WithEvents RotateMenuItem As ToolStripMenuItem
    Friend WithEvents FlipMenuItem As ToolStripMenuItem
    Friend WithEvents OpacityMenuItem As ToolStripMenuItem
    Friend WithEvents ShadowMenuItem As ToolStripMenuItem
    Friend WithEvents GlowMenuItem As ToolStripMenuItem
    Friend WithEvents BevelMenuItem As ToolStripMenuItem
    Friend WithEvents OutlineMenuItem As ToolStripMenuItem
    Friend WithEvents ReflectionMenuItem As ToolStripMenuItem
    Friend WithEvents SoftEdgeMenuItem As ToolStripMenuItem
    Friend WithEvents PresetContextMenu As ContextMenuStrip
    Friend WithEvents LightPresetMenuItem As ToolStripMenuItem
    Friend WithEvents DarkPresetMenuItem As ToolStripMenuItem
    Friend WithEvents WarmPresetMenuItem As ToolStripMenuItem
    Friend WithEvents CoolPresetMenuItem As ToolStripMenuItem
    Friend WithEvents NeutralPresetMenuItem As ToolStripMenuItem

End Class
