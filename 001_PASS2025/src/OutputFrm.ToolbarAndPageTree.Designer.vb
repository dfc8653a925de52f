Partial Class OutputFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents PrintButton As GALVITRO2.ButtonOrange
    Friend WithEvents SaveButton As GALVITRO2.ButtonOrange
    Friend WithEvents CloseButton As GALVITRO2.ButtonOrange
    Friend WithEvents ExportButton As GALVITRO2.ButtonOrange
    Friend WithEvents RefreshButton As GALVITRO2.ButtonOrange
    Friend WithEvents ZoomInButton As GALVITRO2.ButtonOrange
    Friend WithEvents ZoomOutButton As GALVITRO2.ButtonOrange
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents PageTree As System.Windows.Forms.TreeView
    Private WithEvents PageRuler As TXTextControl.RulerBar
    Friend WithEvents NextButton As GALVITRO2.ButtonOrange
    Friend WithEvents ZoomTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ToolPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewButton As GALVITRO2.ButtonNC
    Friend WithEvents HoverButton As GALVITRO2.ButtonNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents BackButton As GALVITRO2.ButtonOrange
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents SettingsButton As GALVITRO2.ButtonOrange
    Friend WithEvents ResetButton As GALVITRO2.ButtonOrange
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ApplyButton As GALVITRO2.ButtonOrange
    Friend WithEvents PageComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
End Class
