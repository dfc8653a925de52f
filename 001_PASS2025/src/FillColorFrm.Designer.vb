Partial Class FillColorFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColorPreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ColorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlternateColorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents HueSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents DefaultButton As GALVITRO2.ButtonNC
    Friend WithEvents SwatchPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSpaceComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents AlphaSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PaletteComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents HeaderLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' without marshalling. A slow handler blocks the dialog while it runs.
    ''' </summary>
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents RgbRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents HsvRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents FormatComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HslRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents RedSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GreenSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents HuePictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents PickerSplitButton As GALVITRO2.SplitButton
    Friend WithEvents PositionInput As GALVITRO2.SpinBoxNC
End Class
