Partial Class FillColorFrm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColorPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthLabel As GALVITRO2.LabelNC
    Friend WithEvents PickButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents PatternPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HeightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents StyleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents HeightLabel As GALVITRO2.LabelNC
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents SolidRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents GradientRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents ModeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HatchRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents AngleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OpacitySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OpacityLabel As GALVITRO2.LabelNC
    Friend WithEvents SwatchPicture As GALVITRO2.PictureBoxNC
    Friend WithEvents SwatchPanel As GALVITRO2.PanelNC
    Friend WithEvents SwatchLabel As GALVITRO2.LabelNC
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FillDropDownButton As GALVITRO2.DropDownButton
    Friend WithEvents avut As GALVITRO2.SpinBoxNC
End Class
